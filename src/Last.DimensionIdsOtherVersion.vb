Imports Rhino.Geometry

Partial Public Class Last

    ''' <summary>
    ''' This part of Last only stores state: Guid identifiers of drawn objects and Point3d reference
    ''' points. Nothing here checks, links or updates them, so keeping them consistent is up to the
    ''' code that sets them.
    ''' </summary>
    Public Property DToeFrontAdditionalAngleID As Guid
    ''' <summary>
    ''' Every property in this part is auto-implemented, so the compiler adds a hidden backing field
    ''' named with a leading underscore, such as _DSPID. Declaring a member with that name anywhere
    ''' in the partial class Last will not compile.
    ''' </summary>
    Public Property DSPID As Guid

#Region "Contour Points"

    'Contour Points


    Public Property DCVCPpID As Guid
    ''' <summary>
    ''' DCVCPpID and DCVCPaID differ by a single letter, so a typo between them still compiles and
    ''' writes into the other property.
    ''' </summary>
    Public Property DCVCPaID As Guid
    Public Property DCV1ID As Guid
    Public Property DCV2ID As Guid
    Public Property DCV3ID As Guid


    ''' <summary>
    ''' Guid is a structure, so reading one of these properties returns a copy, and comparing two
    ''' Guids with = compares their values.
    ''' </summary>
    Public Property DHQmQzRatioID As Guid
    Public Property DHQmQzRatioC1CmID As Guid
    Public Property DHQlQzRatioID As Guid
    Public Property DHQlQzRatioC1ClID As Guid
    Public Property DAHmCTopID As Guid
    Public Property DAHmCBottomID As Guid
    Public Property DAHlCTopID As Guid
    Public Property DAHlCBottomID As Guid

    ''' <summary>
    ''' From here on, the Hm and Hl names come in matching pairs, and each CPi member has a CPs
    ''' partner. Nothing in this class sets one side of a pair when the other changes.
    ''' </summary>
    Public Property DCHmsCPIID As Guid
    Public Property DCHmsCPSID As Guid
    Public Property DCHlsCPIID As Guid
    Public Property DCHlsCPSID As Guid
    Public Property DCHmCapCPiID As Guid
    ''' <summary>
    ''' Visual Basic identifiers ignore letter case. A new property that differs from an existing
    ''' one only in case, such as DCHmCapCPSID against DCHmCapCPsID, would clash with it.
    ''' </summary>
    Public Property DCHmCapCPSID As Guid
    Public Property DCHlCapCPiID As Guid
    Public Property DCHlCapCPsID As Guid
    ''' <summary>
    ''' Setting any of these properties only replaces the stored Guid. No event is raised and no
    ''' drawn object is touched, so the object it names has to be changed separately.
    ''' </summary>
    Public Property DSHmID As Guid
    Public Property DSHmC1CsID As Guid
    Public Property DSHlID As Guid
    Public Property DSHlC1CsID As Guid
    Public Property DCHmCap1ID As Guid
    Public Property DCHmCap2ID As Guid
    Public Property DCHmCap3ID As Guid
    Public Property DCHlCap1ID As Guid
    Public Property DCHlCap2ID As Guid
    Public Property DCHlCap3ID As Guid
    ''' <summary>
    ''' The members ending in 1, 2 and 3 are three separate properties, not an array, so each one
    ''' has to be named on its own. A fourth would need a new property here.
    ''' </summary>
    Public Property DHCms1ID As Guid
    Public Property DHCms2ID As Guid
    Public Property DHCms3ID As Guid
    Public Property DHCls1ID As Guid
    Public Property DHCls2ID As Guid
    Public Property DHCls3ID As Guid
    Public Property DCHmACPiID As Guid
    Public Property DCHmACPsID As Guid
    Public Property DCHlACPiID As Guid
    Public Property DCHlACPsID As Guid
    Public Property DCAmACPiID As Guid
    Public Property DCAmACPsID As Guid
    Public Property DCAlACPiID As Guid
    Public Property DCAlACPsID As Guid

    ''' <summary>
    ''' The Dp and Hp Extension members keep the same CPi and CPs pairing and the 1 to 3 numbering
    ''' used by the Hm, Hl, Am and Al groups around them.
    ''' </summary>
    Public Property DCDpExtensionCPiID As Guid
    Public Property DCDpExtensionCPsID As Guid
    Public Property DCHpExtensionCPiID As Guid
    Public Property DCHpExtensionCPsID As Guid

    Public Property DCHmA1ID As Guid
    Public Property DCHmA2ID As Guid
    Public Property DCHmA3ID As Guid
    Public Property DCHlA1ID As Guid
    Public Property DCHlA2ID As Guid
    Public Property DCHlA3ID As Guid
    Public Property DCAmA1ID As Guid
    Public Property DCAmA2ID As Guid
    Public Property DCAmA3ID As Guid
    Public Property DCAlA1ID As Guid
    Public Property DCAlA2ID As Guid
    Public Property DCAlA3ID As Guid

    Public Property DCDpExtension1ID As Guid
    Public Property DCDpExtension2ID As Guid
    Public Property DCDpExtension3ID As Guid
    Public Property DCHpExtension1ID As Guid
    Public Property DCHpExtension2ID As Guid
    Public Property DCHpExtension3ID As Guid

    ''' <summary>
    ''' Each Top member has a TopMult twin. They are independent properties, so one can be
    ''' reassigned while the other still holds an earlier value.
    ''' </summary>
    Public Property DACHmATopID As Guid
    Public Property DACHmATopMultID As Guid
    Public Property DACHlATopID As Guid
    Public Property DACHlATopMultID As Guid
    Public Property DACAmATopID As Guid
    Public Property DACAmATopMultID As Guid
    Public Property DACAlATopID As Guid
    Public Property DACAlATopMultID As Guid

    Public Property DACDpExtensionTopID As Guid
    Public Property DACDpExtensionTopMultID As Guid
    Public Property DACHpExtensionTopID As Guid
    Public Property DACHpExtensionTopMultID As Guid

    ''' <summary>
    ''' The DA names from here to DACls3ID follow the same pattern as the DH group above, with A in
    ''' place of H. Adding or renaming one member in either group leaves the two patterns out of
    ''' step unless the other group changes too.
    ''' </summary>
    Public Property DAQmQzRatioID As Guid
    Public Property DAQmQzRatioC1CmID As Guid
    Public Property DAQlQzRatioID As Guid
    Public Property DAQlQzRatioC1ClID As Guid
    Public Property DAAmCTopID As Guid
    Public Property DAAmCBottomID As Guid
    Public Property DAAlCTopID As Guid
    Public Property DAAlCBottomID As Guid

    ''' <summary>
    ''' DCAmsCPiID here is spelled with a lower-case i, while DCHmsCPIID above uses an upper-case I.
    ''' Because Visual Basic ignores case, code may reference either property with either spelling.
    ''' </summary>
    Public Property DCAmsCPiID As Guid
    Public Property DCAmsCPsID As Guid
    Public Property DCAlsCPiID As Guid
    Public Property DCAlsCPsID As Guid
    Public Property DCAmCapCPiID As Guid
    ''' <summary>
    ''' DCAmCapCPSID has an upper-case S, while DCAlCapCPsID has a lower-case one. They are still
    ''' distinct names because they also differ in Am against Al.
    ''' </summary>
    Public Property DCAmCapCPSID As Guid
    Public Property DCAlCapCPiID As Guid
    Public Property DCAlCapCPsID As Guid
    Public Property DSAmID As Guid
    Public Property DSAmC1CsID As Guid
    Public Property DSAlID As Guid
    Public Property DSAlC1CsID As Guid
    Public Property DCAmCap1ID As Guid
    Public Property DCAmCap2ID As Guid
    Public Property DCAmCap3ID As Guid
    Public Property DCAlCap1ID As Guid
    Public Property DCAlCap2ID As Guid
    Public Property DCAlCap3ID As Guid
    Public Property DACms1ID As Guid
    Public Property DACms2ID As Guid
    Public Property DACms3ID As Guid
    Public Property DACls1ID As Guid
    Public Property DACls2ID As Guid
    Public Property DACls3ID As Guid

    'Ball

    Public Property DTmCSThetaID As Guid
    ''' <summary>
    ''' Each Ball group (Tm, Tl, Ta) ends with its own DS member, declared after that group's angle
    ''' and radius IDs.
    ''' </summary>
    Public Property DTmCSThetaC1CsID As Guid
    Public Property DTmCSRID As Guid
    Public Property DTmCSRC1CmID As Guid
    Public Property DTmCSsLineAngleID As Guid
    Public Property DTmFilletRadLabelID As Guid
    Public Property DTmCSRadiusID As Guid
    Public Property DTmCSExitAngleID As Guid
    Public Property DSTmID As Guid

    Public Property DTlCSThetaID As Guid
    Public Property DTlCSThetaC1CsID As Guid
    Public Property DTlCSRID As Guid
    Public Property DTlCSRC1ClID As Guid
    Public Property DTlCSsLineAngleID As Guid
    Public Property DTlFilletRadLabelID As Guid
    Public Property DTlCSRadiusID As Guid
    Public Property DTlCSExitAngleID As Guid
    Public Property DSTlID As Guid

    Public Property DTaCSThetaID As Guid
    Public Property DTaCSThetaC1CsID As Guid
    Public Property DTaCSRID As Guid
    ''' <summary>
    ''' The Ta group holds both a C1Cm and a C1Cl member, whereas the Tm group holds only C1Cm and
    ''' the Tl group only C1Cl.
    ''' </summary>
    Public Property DTaCSRC1CmID As Guid
    Public Property DTaCSRC1ClID As Guid
    Public Property DTaCSsLineAngleID As Guid
    Public Property DTaFilletRadLabelID As Guid
    Public Property DTaCSRadiusID As Guid
    Public Property DSTaID As Guid

    ''' <summary>
    ''' DSMmID and DSMlID are declared before their C1Cs twins, unlike the Hm and Am groups, where
    ''' each DS member sits directly above its C1Cs member. Declaration order has no effect on
    ''' behaviour.
    ''' </summary>
    Public Property DSMmID As Guid
    Public Property DSMlID As Guid
    Public Property DSMmC1CsID As Guid
    Public Property DSMlC1CsID As Guid

    Public Property DMmCSThetaID As Guid
    Public Property DMmCSThetaC1CsID As Guid
    Public Property DMmCSRID As Guid
    Public Property DMmCSRC1CmID As Guid
    Public Property DMmCSstartAngleID As Guid
    Public Property DMmCSendAngleID As Guid

    Public Property DMlCSThetaID As Guid
    Public Property DMlCSThetaC1CsID As Guid
    Public Property DMlCSRID As Guid
    Public Property DMlCSRC1ClID As Guid

#End Region

    ''' <summary>
    ''' The #Region lines only fold text in the editor, so members after #End Region belong to Last
    ''' just like those inside it. The DC1 names combine m or l with p or a, giving four CPp and CPa
    ''' pairs and four numbered triples.
    ''' </summary>
    Public Property DC1CmpCPpID As Guid
    Public Property DC1CmpCPaID As Guid

    Public Property DC1ClpCPpID As Guid
    Public Property DC1ClpCPaID As Guid
    Public Property DC1CmaCPpID As Guid
    Public Property DC1CmaCPaID As Guid
    Public Property DC1ClaCPpID As Guid
    Public Property DC1ClaCPaID As Guid

    Public Property DC1Cmp1ID As Guid
    Public Property DC1Cmp2ID As Guid
    Public Property DC1Cmp3ID As Guid
    Public Property DC1Clp1ID As Guid
    Public Property DC1Clp2ID As Guid
    Public Property DC1Clp3ID As Guid
    Public Property DC1Cma1ID As Guid
    Public Property DC1Cma2ID As Guid
    Public Property DC1Cma3ID As Guid
    Public Property DC1Cla1ID As Guid
    Public Property DC1Cla2ID As Guid
    Public Property DC1Cla3ID As Guid

    ''' <summary>
    ''' The PointedToe members split into Medial and Lateral halves, each with its own exit, yaw,
    ''' pitch and tilt entries. The Round2Toe group below keeps only the two tilt entries.
    ''' </summary>
    Public Property DCLTWPointedToeMedialExitAngleID As Guid
    Public Property DCLTWPointedToeLateralExitAngleID As Guid
    Public Property DCLTWPointedToeArcPlaneTiltAngleLateralID As Guid
    Public Property DCLTWPointedToeArcPlaneTiltAngleMedialID As Guid
    Public Property DCLTWPointedToeLateralStartYawAngleID As Guid
    Public Property DCLTWPointedToeLateralStartPitchAngleID As Guid
    Public Property DCLTWPointedToeMedialStartYawAngleID As Guid
    Public Property DCLTWPointedToeMedialStartPitchAngleID As Guid

    Public Property DCLTWRound2ToeArcPlaneTiltAngleLateralID As Guid
    Public Property DCLTWRound2ToeArcPlaneTiltAngleMedialID As Guid

    ''' <summary>
    ''' The trailing z or y is part of each name. These are four separate Guid properties, not the
    ''' coordinates of one point.
    ''' </summary>
    Public Property DA1CAnteriorMedialzID As Guid
    Public Property DA1CAnteriorMedialyID As Guid
    Public Property DA1CAnteriorLateralzID As Guid
    Public Property DA1CAnteriorLateralyID As Guid

    ''' <summary>
    ''' The TCSF members repeat the CPi, CPs and 1 to 3 layout, while DATCSFmsID and DATCSFlsID hold
    ''' a single ID for each side.
    ''' </summary>
    Public Property DTCSFmsCPiID As Guid
    Public Property DTCSFmsCPsID As Guid
    Public Property DTCSFlsCPiID As Guid
    Public Property DTCSFlsCPsID As Guid
    Public Property DTCSFm1ID As Guid
    Public Property DTCSFm2ID As Guid
    Public Property DTCSFm3ID As Guid
    Public Property DTCSFl1ID As Guid
    Public Property DTCSFl2ID As Guid
    Public Property DTCSFl3ID As Guid
    Public Property DATCSFmsID As Guid
    Public Property DATCSFlsID As Guid

    ''' <summary>
    ''' Point3d is a structure, so each getter returns a copy. Assigning X, Y or Z on the property
    ''' result does not change the stored point, and Visual Basic rejects it. To move a point,
    ''' assign a whole new Point3d.
    ''' </summary>
    Public Property [ThymbolHoleCenter] As Point3d
    ''' <summary>
    ''' The brackets escape identifiers, and none of these names is a keyword, so [HCQ] and HCQ
    ''' refer to the same property.
    ''' </summary>
    Public Property [HCQ] As Point3d
    Public Property [Op] As Point3d
    Public Property [Kp] As Point3d

    ''' <summary>
    ''' Comparing two of these points with = compares X, Y and Z exactly. Points reached by
    ''' different calculations can differ by rounding and compare unequal, so a distance check
    ''' against a tolerance is needed in that case.
    ''' </summary>
    Public Property [Mc] As Point3d
    Public Property [Imxy] As Point3d
    Public Property [Ilxy] As Point3d
    Public Property [Icxy] As Point3d
    Public Property [Icxz] As Point3d
    Public Property [Mmxy] As Point3d
    Public Property [Mmcxy] As Point3d
    Public Property [Mlxy] As Point3d
    Public Property [Mlcxy] As Point3d
    Public Property [Mcxy] As Point3d
    ''' <summary>
    ''' MPJ1S and MPJ5S are stored points like the rest and are not computed from any other member,
    ''' so assigning one leaves every other point unchanged.
    ''' </summary>
    Public Property [MPJ1S] As Point3d
    Public Property [MPJ5S] As Point3d
    Public Property [Mm] As Point3d
    Public Property [Ml] As Point3d
    Public Property [Hmxy] As Point3d
    Public Property [Hlxy] As Point3d
    Public Property [Hfxy] As Point3d
    Public Property [Hcxy] As Point3d
    ''' <summary>
    ''' The xy suffix on Tmxy, Tlxy and Tcxy does not force Z to zero. Only the code that assigns
    ''' these points decides their Z value.
    ''' </summary>
    Public Property [Tmxy] As Point3d
    Public Property [Tmcxy] As Point3d
    Public Property [Tlxy] As Point3d
    Public Property [Tlcxy] As Point3d
    Public Property [Tcxy] As Point3d
    Public Property [Oxy] As Point3d
    Public Property [Pxy] As Point3d
    Public Property [Qxy] As Point3d

    ''' <summary>
    ''' The FirstContour points have the same copy and default rules as the points above. A stale or
    ''' unassigned one reads as the origin, not as a missing value.
    ''' </summary>
    Public Property [CToepxzMidPoint] As Point3d
    Public Property [CToepxzStraightMidPoint] As Point3d
    ''' <summary>
    ''' The FirstContour points reuse the Hp, Dp, Hm, Hl, Am, Al and IGC suffixes of the ID groups
    ''' above, but no member links a point to any of those IDs.
    ''' </summary>
    Public Property [FirstContourHp] As Point3d
    Public Property [FirstContourDp] As Point3d
    Public Property [FirstContourHm] As Point3d
    Public Property [FirstContourHl] As Point3d
    Public Property [FirstContourAm] As Point3d
    Public Property [FirstContourAl] As Point3d
    Public Property [FirstContourIGCm] As Point3d
    Public Property [FirstContourIGCl] As Point3d
End Class
