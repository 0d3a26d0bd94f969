Imports Rhino
Imports Rhino.Commands
Imports Rhino.Input
Imports Rhino.Geometry

Partial Public Class Last

    ''' <summary>
    ''' None of these auto-properties has an initializer, so each is Nothing until a constructor or
    ''' caller assigns it. Anything that reads them must handle Nothing. The setters store the
    ''' reference they are given, so later edits to that Rhino object show up here.
    ''' </summary>
    Public Property DHeelHeight As LinearDimension
    ''' <summary>
    ''' Auto-properties run no code on assignment. Any LinearDimension or Nothing is accepted, and
    ''' the earlier reference is simply dropped, without being disposed here.
    ''' </summary>
    Public Property DThongGrooveWidth As LinearDimension

    ''' <summary>
    ''' DWedgeAngle is the only AngularDimension among these four properties. Code that reads all
    ''' four as LinearDimension has to treat that one differently.
    ''' </summary>
    Public Property DFrontalDistanceFromCentralAxis As LinearDimension
    Public Property DSagittalDistanceFromMPJ1S As LinearDimension
    Public Property DWedgeAngle As AngularDimension
    ''' <summary>
    ''' The lowercase l in DHeelSeatlength makes no difference to Visual Basic. A reference spelled
    ''' DHeelSeatLength binds to this property.
    ''' </summary>
    Public Property DHeelSeatlength As LinearDimension

    ''' <summary>
    ''' DToeSpring and the three O-prefixed values are LinearDimension, while DArchLength and
    ''' DInstepLength are RadialDimension, a separate class. A loop over all six cannot call
    ''' LinearDimension-only members on the radial pair.
    ''' </summary>
    Public Property DToeSpring As LinearDimension
    Public Property DOHc As LinearDimension
    Public Property DOTc As LinearDimension
    Public Property DOIc As LinearDimension
    Public Property DArchLength As RadialDimension
    Public Property DInstepLength As RadialDimension

    ''' <summary>
    ''' DHeelSeatDrop is separate from DHeelSeatlength, so setting one leaves the other as it was.
    ''' </summary>
    Public Property DHeelSeatDrop As LinearDimension

    ''' <summary>
    ''' Three groups, xz, m and l, each get a CPp and CPa dimension here and three numbered curves
    ''' below: six dimensions and nine curves. Nothing in the class links a pair to its curves, so
    ''' replacing a curve leaves the matching dimensions unchanged.
    ''' </summary>
    Public Property DCApxzCPp As LinearDimension
    Public Property DCApxzCPa As LinearDimension
    Public Property DCApmCPp As LinearDimension
    Public Property DCApmCPa As LinearDimension
    Public Property DCAplCPp As LinearDimension
    Public Property DCAplCPa As LinearDimension
    ''' <summary>
    ''' Each numbered curve is its own property. One can be set while the others in the set stay
    ''' Nothing.
    ''' </summary>
    Public Property DCApxz1 As Curve
    Public Property DCApxz2 As Curve
    Public Property DCApxz3 As Curve
    ''' <summary>
    ''' The curve groups are declared in the order xz, l, m, while the dimension pairs above run xz,
    ''' m, l. Match them by name, not by position.
    ''' </summary>
    Public Property DCApl1 As Curve
    Public Property DCApl2 As Curve
    Public Property DCApl3 As Curve
    Public Property DCApm1 As Curve
    Public Property DCApm2 As Curve
    Public Property DCApm3 As Curve
    Public Property DHmHf As LinearDimension
    Public Property DHlHf As LinearDimension
    Public Property DMlMlc As LinearDimension
    Public Property DMmMmc As LinearDimension
    Public Property DBallWidth As LinearDimension
    Public Property DTlTlc As LinearDimension
    Public Property DTmTmc As LinearDimension
    Public Property DIlIc As LinearDimension
    Public Property DImIc As LinearDimension
    ''' <summary>
    ''' Angular and linear types are interleaved here: DHcHf is a LinearDimension between three
    ''' AngularDimensions. Grouping these by type cannot rely on declaration order.
    ''' </summary>
    Public Property DAPMcMm As AngularDimension
    Public Property DAPOMf As AngularDimension
    Public Property DHcHf As LinearDimension
    Public Property DAPTcTm As AngularDimension
    Public Property DPoffset As LinearDimension
    ''' <summary>
    ''' There are ten AngularDimensions in pairs ending m and l. The last pair is declared l before
    ''' m, unlike the four pairs before it.
    ''' </summary>
    Public Property DAHm As AngularDimension
    Public Property DAHl As AngularDimension
    Public Property DAIm As AngularDimension
    Public Property DAIl As AngularDimension
    Public Property DAMm As AngularDimension
    Public Property DAMl As AngularDimension
    Public Property DATm As AngularDimension
    Public Property DATl As AngularDimension
    Public Property DAQl As AngularDimension
    Public Property DAQm As AngularDimension
    ''' <summary>
    ''' Ten xy groups follow. Each has a CPp and CPa dimension in this block and a curve triple
    ''' numbered 1 to 3 further down, for twenty dimensions and thirty curves in total.
    ''' </summary>
    Public Property DCHMxyCPp As LinearDimension
    Public Property DCHMxyCPa As LinearDimension
    Public Property DCHlxyCPp As LinearDimension
    Public Property DCHlxyCPa As LinearDimension
    Public Property DCAmpxyCPp As LinearDimension
    Public Property DCAmpxyCPa As LinearDimension
    Public Property DCAmaxyCPp As LinearDimension
    ''' <summary>
    ''' Visual Basic ignores case in member names, so DCAmaxyCpa also matches any reference spelled
    ''' DCAmaxyCPa. A second property that differs only in case would not compile.
    ''' </summary>
    Public Property DCAmaxyCpa As LinearDimension
    Public Property DCAlpxyCPp As LinearDimension
    Public Property DCAlpxyCPa As LinearDimension
    Public Property DCAlaxyCPp As LinearDimension
    ''' <summary>
    ''' The same case rule applies to DCAlaxyCpa.
    ''' </summary>
    Public Property DCAlaxyCpa As LinearDimension
    Public Property DCTmxyCPp As LinearDimension
    Public Property DCTmxyCPa As LinearDimension
    Public Property DCTlxyCPp As LinearDimension
    Public Property DCTlxyCPa As LinearDimension
    Public Property DCTmaxyCPp As LinearDimension
    Public Property DCTmaxyCPa As LinearDimension
    Public Property DCTlaxyCPp As LinearDimension
    Public Property DCTlaxyCPa As LinearDimension
    Public Property DCHMxy1 As Curve
    Public Property DCHMxy2 As Curve
    Public Property DCHMxy3 As Curve
    ''' <summary>
    ''' The DCHLxy curves differ from the DCHlxy dimension prefix only in case. Visual Basic accepts
    ''' either spelling, and since the full names still differ, nothing clashes.
    ''' </summary>
    Public Property DCHLxy1 As Curve
    Public Property DCHLxy2 As Curve
    Public Property DCHLxy3 As Curve
    Public Property DCAmpxy1 As Curve
    Public Property DCAmpxy2 As Curve
    Public Property DCAmpxy3 As Curve
    Public Property DCAmaxy1 As Curve
    Public Property DCAmaxy2 As Curve
    Public Property DCAmaxy3 As Curve
    Public Property DCAlpxy1 As Curve
    Public Property DCAlpxy2 As Curve
    Public Property DCAlpxy3 As Curve
    Public Property DCAlaxy1 As Curve
    Public Property DCAlaxy2 As Curve
    Public Property DCAlaxy3 As Curve
    Public Property DCTmxy1 As Curve
    Public Property DCTmxy2 As Curve
    Public Property DCTmxy3 As Curve
    Public Property DCTlxy1 As Curve
    Public Property DCTlxy2 As Curve
    Public Property DCTlxy3 As Curve
    Public Property DCTmaxy1 As Curve
    Public Property DCTmaxy2 As Curve
    Public Property DCTmaxy3 As Curve
    Public Property DCTlaxy1 As Curve
    Public Property DCTlaxy2 As Curve
    Public Property DCTlaxy3 As Curve
    ''' <summary>
    ''' Each corner's X and Y are two independent dimensions, so nothing keeps them consistent when
    ''' only one is reassigned.
    ''' </summary>
    Public Property DTmxyCornerX As LinearDimension
    Public Property DTmxyCornerY As LinearDimension
    Public Property DTlxyCornerX As LinearDimension
    Public Property DTlxyCornerY As LinearDimension
    Public Property DMmxyArcRad As RadialDimension
    Public Property DTmxyCornerFilletRad As RadialDimension
    ''' <summary>
    ''' DAMm2 is a distinct property from DAMm, and DAMl2 from DAMl. Assigning one of a pair never
    ''' changes the other.
    ''' </summary>
    Public Property DAMm2 As AngularDimension
    Public Property DATmEnd As AngularDimension
    Public Property DMlxyArcRad As RadialDimension
    Public Property DTlxyCornerFilletRad As RadialDimension
    Public Property DAMl2 As AngularDimension
    Public Property DATlEnd As AngularDimension
    Public Property DCLTWmCornerX As LinearDimension
    Public Property DCLTWmCornerY As LinearDimension
    Public Property DCLTWlCornerX As LinearDimension
    Public Property DCLTWlCornerY As LinearDimension
    Public Property DTmaxyArcCurveRad As RadialDimension
    ''' <summary>
    ''' The pointed-toe radius and the two square-toe radii are three independent RadialDimensions.
    ''' The class can hold all three at once and does not choose between them.
    ''' </summary>
    Public Property DCLTWPointedToeRad As RadialDimension
    Public Property DCLTWSquareToeMedialRad As RadialDimension
    Public Property DCLTWSquareToeLateralRad As RadialDimension
    ''' <summary>
    ''' The last-top values mix AngularDimension and LinearDimension, and each offset, width and
    ''' angle is stored on its own.
    ''' </summary>
    Public Property DLastTopSwingAngle As AngularDimension
    Public Property DLastTopLength As LinearDimension
    Public Property DDorsalAngleAtIP As AngularDimension
    Public Property DToeWallCurveExitAngleVl As AngularDimension
    Public Property DToeWallCurveExitAngleHl As AngularDimension
    Public Property DToeWallCurveExitAngleVm As AngularDimension
    Public Property DToeWallCurveExitAngleHm As AngularDimension
    Public Property DLastTopOffset As LinearDimension
    Public Property DLastTopWidth As LinearDimension
    ''' <summary>
    ''' This ratio is typed as a LinearDimension, not a number, so its value has to be read from the
    ''' dimension object.
    ''' </summary>
    Public Property DLastTopTransitionRatio As LinearDimension
    Public Property DLastTopLateralOffset As LinearDimension

    ''' <summary>
    ''' There are four groups here, mp, ma, lp and la. Each has a CPp and CPa dimension plus three
    ''' numbered curves, giving eight dimensions and twelve curves.
    ''' </summary>
    Public Property DCLTCmpCPp As LinearDimension
    Public Property DCLTCmpCPa As LinearDimension
    Public Property DCLTCmaCPp As LinearDimension
    Public Property DCLTCmaCPa As LinearDimension
    Public Property DCLTClpCPp As LinearDimension
    Public Property DCLTClpCPa As LinearDimension
    Public Property DCLTClaCPp As LinearDimension
    Public Property DCLTClaCPa As LinearDimension
    Public Property DCLTCmp1 As Curve
    Public Property DCLTCmp2 As Curve
    Public Property DCLTCmp3 As Curve
    Public Property DCLTCma1 As Curve
    Public Property DCLTCma2 As Curve
    Public Property DCLTCma3 As Curve
    Public Property DCLTClp1 As Curve
    Public Property DCLTClp2 As Curve
    Public Property DCLTClp3 As Curve
    Public Property DCLTCla1 As Curve
    Public Property DCLTCla2 As Curve
    Public Property DCLTCla3 As Curve

    ''' <summary>
    ''' The CAST set has the same four-group shape as the CLTC set above, with eight dimensions then
    ''' twelve curves. The two sets share no member, so setting one never fills the other.
    ''' </summary>
    Public Property DCASTCmpCPp As LinearDimension
    Public Property DCASTCmpCPa As LinearDimension
    Public Property DCASTCmaCPp As LinearDimension
    Public Property DCASTCmaCPa As LinearDimension
    Public Property DCASTClpCPp As LinearDimension
    Public Property DCASTClpCPa As LinearDimension
    Public Property DCASTClaCPp As LinearDimension
    Public Property DCASTClaCPa As LinearDimension
    Public Property DCASTCmp1 As Curve
    Public Property DCASTCmp2 As Curve
    Public Property DCASTCmp3 As Curve
    Public Property DCASTCma1 As Curve
    Public Property DCASTCma2 As Curve
    Public Property DCASTCma3 As Curve
    Public Property DCASTClp1 As Curve
    Public Property DCASTClp2 As Curve
    Public Property DCASTClp3 As Curve
    Public Property DCASTCla1 As Curve
    Public Property DCASTCla2 As Curve
    Public Property DCASTCla3 As Curve

    ''' <summary>
    ''' These multipliers are typed as AngularDimension, so a caller gets an annotation object
    ''' rather than a scalar factor.
    ''' </summary>
    Public Property DACHmATopMult As AngularDimension
    ''' <summary>
    ''' The five multipliers below share that typing. Counting the one above, four are named for the
    ''' A-top and two for extensions.
    ''' </summary>
    Public Property DACHlATopMult As AngularDimension
    Public Property DACAmATopMult As AngularDimension
    Public Property DACAlATopMult As AngularDimension
    Public Property DACHpExtensionTopMult As AngularDimension
    Public Property DACDpExtensionTopMult As AngularDimension
    ''' <summary>
    ''' The medial and lateral roll heights are separate LinearDimensions. One may be assigned while
    ''' the other stays Nothing.
    ''' </summary>
    Public Property DMmRollHeight As LinearDimension
    Public Property DMlRollHeight As LinearDimension

    ''' <summary>
    ''' This set names its two dimensions per side CPi and CPs rather than CPp and CPa, and gives
    ''' each side three curves. Code written against the CPp/CPa names cannot address it by the same
    ''' names.
    ''' </summary>
    Public Property DBGCdmsCPi As LinearDimension
    Public Property DBGCdmsCPs As LinearDimension
    Public Property DBGCdlsCPi As LinearDimension
    Public Property DBGCdlsCPs As LinearDimension
    Public Property DBGCdms1 As Curve
    Public Property DBGCdms2 As Curve
    Public Property DBGCdms3 As Curve
    Public Property DBGCdls1 As Curve
    Public Property DBGCdls2 As Curve
    Public Property DBGCdls3 As Curve

    ''' <summary>
    ''' The lateral and medial concave angles are separate AngularDimensions that the class never
    ''' compares or synchronises.
    ''' </summary>
    Public Property DInstepGirthConcaveAngleLateral As AngularDimension
    Public Property DInstepGirthConcaveAngleMedial As AngularDimension

    Public Property DAW3cIcIp As AngularDimension
    ''' <summary>
    ''' These IGC ratio values are also LinearDimension objects, not plain numbers.
    ''' </summary>
    Public Property DIGCmQzRatio As LinearDimension
    ''' <summary>
    ''' Each side has a ratio plus a second ratio with a C1Cm or C1Cl suffix, all four stored as
    ''' LinearDimension.
    ''' </summary>
    Public Property DIGCmQzRatioC1Cm As LinearDimension
    Public Property DIGClQzRatio As LinearDimension
    Public Property DIGClQzRatioC1Cl As LinearDimension
    ''' <summary>
    ''' DIGHeight is a single property with no medial or lateral counterpart. The IG dimensions
    ''' after it carry four per side, CPi, CPs, ACPt and ACPn, against two per side in the BGC set.
    ''' </summary>
    Public Property DIGHeight As LinearDimension
    Public Property DIGCdmsCPi As LinearDimension
    Public Property DIGCdmsCPs As LinearDimension
    Public Property DIGCdmsACPt As LinearDimension
    Public Property DIGCdmsACPn As LinearDimension
    Public Property DIGCdlsCPi As LinearDimension
    Public Property DIGCdlsCPs As LinearDimension
    Public Property DIGCdlsACPt As LinearDimension
    Public Property DIGCdlsACPn As LinearDimension
    ''' <summary>
    ''' DSIm and DSIl each have a companion ending C1Cs. Both sides use that same suffix, unlike the
    ''' C1Cm and C1Cl pair above.
    ''' </summary>
    Public Property DSIm As LinearDimension
    Public Property DSImC1Cs As LinearDimension
    Public Property DSIl As LinearDimension
    Public Property DSIlC1Cs As LinearDimension
    ''' <summary>
    ''' The medial set has four curve slots and the lateral set below has one. Code that loops over
    ''' both sets cannot assume the counts match.
    ''' </summary>
    Public Property DIGCdms1 As Curve
    Public Property DIGCdms2 As Curve
    Public Property DIGCdms3 As Curve
    Public Property DIGCdms4 As Curve
    Public Property DIGCdls1 As Curve

End Class
