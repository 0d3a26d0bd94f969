' Holds the numeric measurement settings of a Last as public read-write Double properties, grouped
' by comments into top dimensions, top planes, top curves, and the instep, waist, second waist and
' heel girth sections. Most values are paired with a property of the same name plus "Mult".
' Nothing here links a value to its Mult, so each one is stored and read on its own. Because the
' class is Partial, these members merge into the single Last class, so every name here must stay
' unique across all of its parts.
Partial Public Class Last


    'Top dimensions
    Public Property APMcMm As Double
    ''' <summary>
    ''' No property checks what it is given, so negative values, NaN and infinity are all stored as
    ''' set. Each property starts at 0 on a new Last because Double defaults to zero. A Mult that is
    ''' never set is therefore 0, not 1, and anything multiplied by it comes out as 0.
    ''' </summary>
    Public Property HeelAxisAngle As Double
    Public Property HeelAxisAngleMult As Double
    ''' <summary>
    ''' HcHf and APTcTm have no Mult partner, unlike HeelAxisAngle and Poffset next to them.
    ''' </summary>
    Public Property HcHf As Double
    Public Property APTcTm As Double
    Public Property Poffset As Double
    Public Property PoffsetMult As Double

    'Top planes
    Public Property AHm As Double
    Public Property AHl As Double
    Public Property AIm As Double
    Public Property AIl As Double
    Public Property AMm As Double
    Public Property AMl As Double
    Public Property ATm As Double
    Public Property ATl As Double
    Public Property AQl As Double
    Public Property AQm As Double

    ''' <summary>
    ''' These ten Mults follow the ten plane values above name for name and in the same order, with
    ''' AQl before AQm in both lists. Keep the two lists aligned when adding a plane.
    ''' </summary>
    Public Property AHmMult As Double
    Public Property AHlMult As Double
    Public Property AImMult As Double
    Public Property AIlMult As Double
    Public Property AMmMult As Double
    Public Property AMlMult As Double
    Public Property ATmMult As Double
    Public Property ATlMult As Double
    Public Property AQlMult As Double
    Public Property AQmMult As Double

    'Top curves
    Public Property CHMxyCPp As Double
    ''' <summary>
    ''' All twenty curve values from here to CTlaxyCPa come as CPp/CPa pairs, with CPp always first,
    ''' and none of them has a Mult partner.
    ''' </summary>
    Public Property CHMxyCPa As Double
    Public Property CHlxyCPp As Double
    Public Property CHlxyCPa As Double
    Public Property CAmpxyCPp As Double
    Public Property CAmpxyCPa As Double
    Public Property CAmaxyCPp As Double
    Public Property CAmaxyCpa As Double
    Public Property CAlpxyCPp As Double
    Public Property CAlpxyCPa As Double
    Public Property CAlaxyCPp As Double
    Public Property CAlaxyCpa As Double
    Public Property CTmxyCPp As Double
    Public Property CTmxyCPa As Double
    Public Property CTlxyCPp As Double
    Public Property CTlxyCPa As Double
    Public Property CTmaxyCPp As Double
    Public Property CTmaxyCPa As Double
    Public Property CTlaxyCPp As Double
    Public Property CTlaxyCPa As Double

    ''' <summary>
    ''' From here, each corner coordinate is followed directly by its own Mult, with X before Y and
    ''' the Tm corner before the Tl corner.
    ''' </summary>
    Public Property TmxyCornerX As Double
    Public Property TmxyCornerXMult As Double
    Public Property TmxyCornerY As Double
    Public Property TmxyCornerYMult As Double
    Public Property TlxyCornerX As Double
    Public Property TlxyCornerXMult As Double
    Public Property TlxyCornerY As Double
    Public Property TlxyCornerYMult As Double
    ''' <summary>
    ''' The arc radius, second plane value, end value and fillet radius each sit directly before
    ''' their Mult. The block starting at MlxyArcRad repeats this one for the l-suffixed names in
    ''' the same order.
    ''' </summary>
    Public Property MmxyArcRad As Double
    Public Property MmxyArcRadMult As Double
    Public Property AMm2 As Double
    Public Property AMm2Mult As Double
    Public Property ATmEnd As Double
    Public Property ATmEndMult As Double
    Public Property TmxyCornerFilletRad As Double
    Public Property TmxyCornerFilletRadMult As Double


    ''' <summary>
    ''' One-to-one counterpart of the Mm block above, so a change to one block usually has a
    ''' matching entry in the other.
    ''' </summary>
    Public Property MlxyArcRad As Double
    Public Property MlxyArcRadMult As Double
    Public Property AMl2 As Double
    Public Property AMl2Mult As Double
    Public Property ATlEnd As Double
    Public Property ATlEndMult As Double
    Public Property TlxyCornerFilletRad As Double
    Public Property TlxyCornerFilletRadMult As Double

    ''' <summary>
    ''' Unlike the corner block above, the four CLTW corner values come first and their four Mults
    ''' follow together in the same order: m X, m Y, l X, l Y.
    ''' </summary>
    Public Property CLTWmCornerX As Double
    Public Property CLTWmCornerY As Double
    Public Property CLTWlCornerX As Double
    Public Property CLTWlCornerY As Double
    Public Property CLTWmCornerXMult As Double
    Public Property CLTWmCornerYMult As Double
    Public Property CLTWlCornerXMult As Double
    Public Property CLTWlCornerYMult As Double

    ''' <summary>
    ''' Each toe radius is immediately followed by its Mult, so these eight lines form four
    ''' value/factor pairs.
    ''' </summary>
    Public Property TaxyPointFilletRad As Double
    Public Property TaxyPointFilletRadMult As Double
    Public Property CLTWPointedToeRad As Double
    Public Property CLTWPointedToeRadMult As Double
    Public Property CLTWSquareToeMedialRad As Double
    Public Property CLTWSquareToeMedialRadMult As Double
    Public Property CLTWSquareToeLateralRad As Double
    Public Property CLTWSquareToeLateralRadMult As Double

    ''' <summary>
    ''' Swing angle and length each come with a Mult, as do the dorsal angle, the four toe wall exit
    ''' angles and the four top offset, width and transition values below.
    ''' </summary>
    Public Property LastTopSwingAngle As Double
    Public Property LastTopSwingAngleMult As Double
    Public Property LastTopLength As Double
    Public Property LastTopLengthMult As Double

    Public Property DorsalAngleAtIP As Double
    Public Property DorsalAngleAtIPMult As Double
    Public Property ToeWallCurveExitAngleVl As Double
    Public Property ToeWallCurveExitAngleVlMult As Double
    Public Property ToeWallCurveExitAngleHl As Double
    Public Property ToeWallCurveExitAngleHlMult As Double
    Public Property ToeWallCurveExitAngleVm As Double
    Public Property ToeWallCurveExitAngleVmMult As Double
    Public Property ToeWallCurveExitAngleHm As Double
    Public Property ToeWallCurveExitAngleHmMult As Double

    Public Property LastTopOffset As Double
    Public Property LastTopOffsetMult As Double
    Public Property LastTopWidth As Double
    Public Property LastTopWidthMult As Double
    Public Property LastTopTransition As Double
    Public Property LastTopTransitionMult As Double
    Public Property LastTopLateralOffset As Double
    Public Property LastTopLateralOffsetMult As Double

    ''' <summary>
    ''' The CLTC control values are four CPp/CPa pairs, the m pairs before the l pairs, with no Mult
    ''' partners.
    ''' </summary>
    Public Property CLTCmpCPp As Double
    Public Property CLTCmpCPa As Double
    Public Property CLTCmaCPp As Double
    Public Property CLTCmaCPa As Double
    Public Property CLTClpCPp As Double
    Public Property CLTClpCPa As Double
    Public Property CLTClaCPp As Double
    Public Property CLTClaCPa As Double

    'TopAuxCurveStart
    Public Property CASTCmpCPp As Double 'Cxy auxiliary start medial
    ''' <summary>
    ''' Each CPa here is the second half of the pair whose CPp is commented on the line above it.
    ''' </summary>
    Public Property CASTCmpCPa As Double
    Public Property CASTCmaCPp As Double 'Cxy auxiliary start medial near ankle
    Public Property CASTCmaCPa As Double
    Public Property CASTClpCPp As Double 'Cxy auxiliary start lateral
    Public Property CASTClpCPa As Double
    Public Property CASTClaCPp As Double 'Cxy auxiliary start lateral near ankle
    Public Property CASTClaCPa As Double

    ''' <summary>
    ''' The two MPJ ratios and AOGMcMp stand alone, while each roll height has a Mult.
    ''' </summary>
    Public Property MPJ1sQzRatio As Double
    Public Property MPJ5sQzRatio As Double
    Public Property MmRollHeight As Double
    Public Property MmRollHeightMult As Double
    Public Property MlRollHeight As Double
    Public Property MlRollHeightMult As Double
    Public Property AOGMcMp As Double

    'Instep girth
    Public Property BGCdmsCPi As Double
    ''' <summary>
    ''' These four values are instep-only: none of the waist or heel sections has a BGC set.
    ''' </summary>
    Public Property BGCdmsCPs As Double
    Public Property BGCdlsCPi As Double
    Public Property BGCdlsCPs As Double
    Public Property InstepGirthConcaveAngleLateral As Double
    Public Property InstepGirthConcaveAngleLateralMult As Double
    Public Property InstepGirthConcaveAngleMedial As Double
    Public Property InstepGirthConcaveAngleMedialMult As Double
    ''' <summary>
    ''' AW3cIcIp has no Mult. The Qz values just after it do, while the IGC control values that
    ''' follow come as four per side, CPi, CPs, ACPt and ACPn, with no factors.
    ''' </summary>
    Public Property AW3cIcIp As Double
    Public Property IGCmQz As Double
    Public Property IGCmQzMult As Double
    Public Property IGClQz As Double
    Public Property IGClQzMult As Double
    Public Property IGCdmsCPi As Double
    Public Property IGCdmsCPs As Double
    Public Property IGCdmsACPt As Double
    Public Property IGCdmsACPn As Double
    Public Property IGCdlsCPi As Double
    Public Property IGCdlsCPs As Double
    Public Property IGCdlsACPt As Double
    Public Property IGCdlsACPn As Double

    ''' <summary>
    ''' Each SI value is followed by its Mult.
    ''' </summary>
    Public Property SIm As Double
    Public Property SImMult As Double
    Public Property SIl As Double
    Public Property SIlMult As Double

    ''' <summary>
    ''' Unlike the waist and heel sections, the instep offsets list both values before both Mults,
    ''' lateral before medial in each group. Matching by position across sections would therefore
    ''' pair the wrong entries.
    ''' </summary>
    Public Property IGConcaveOffsetLateral As Double
    Public Property IGConcaveOffsetMedial As Double
    Public Property IGConcaveOffsetLateralMult As Double
    Public Property IGConcaveOffsetMedialMult As Double
    Public Property IGConcaveOffsetLateralVertical As Double
    Public Property IGConcaveOffsetMedialVertical As Double
    Public Property IGConcaveOffsetLateralVerticalMult As Double
    Public Property IGConcaveOffsetMedialVerticalMult As Double

    ''' <summary>
    ''' Only the m bottom angle has a Mult; AIGlBottom stands alone.
    ''' </summary>
    Public Property AIGmBottom As Double
    Public Property AIGmBottomMult As Double
    Public Property AIGlBottom As Double

    ''' <summary>
    ''' A single plane angle with no Mult closes each of the instep, waist and second waist
    ''' sections.
    ''' </summary>
    Public Property InstepGirthPlaneAngle As Double


    'Waist girth
    Public Property WaistGirthConcaveAngleLateral As Double
    ''' <summary>
    ''' The waist girth section repeats the instep layout: concave angles with Mults, Qz values with
    ''' Mults, four control values per side, S values, offsets, bottom angles and a plane angle.
    ''' There is no BGC set.
    ''' </summary>
    Public Property WaistGirthConcaveAngleLateralMult As Double
    Public Property WaistGirthConcaveAngleMedial As Double
    Public Property WaistGirthConcaveAngleMedialMult As Double
    Public Property WGCmQz As Double
    Public Property WGCmQzMult As Double
    Public Property WGClQz As Double
    Public Property WGClQzMult As Double
    Public Property WGCdmsCPi As Double
    Public Property WGCdmsCPs As Double
    Public Property WGCdmsACPt As Double
    Public Property WGCdmsACPn As Double
    Public Property WGCdlsCPi As Double
    Public Property WGCdlsCPs As Double
    Public Property WGCdlsACPt As Double
    Public Property WGCdlsACPn As Double

    Public Property SWm As Double
    Public Property SWmMult As Double
    Public Property SWl As Double
    Public Property SWlMult As Double

    ''' <summary>
    ''' Here each offset is directly followed by its Mult, unlike the grouped order in the instep
    ''' section.
    ''' </summary>
    Public Property WGConcaveOffsetLateral As Double
    Public Property WGConcaveOffsetLateralMult As Double
    Public Property WGConcaveOffsetMedial As Double
    Public Property WGConcaveOffsetMedialMult As Double
    Public Property WGConcaveOffsetLateralVertical As Double
    Public Property WGConcaveOffsetLateralVerticalMult As Double
    Public Property WGConcaveOffsetMedialVertical As Double
    Public Property WGConcaveOffsetMedialVerticalMult As Double

    Public Property AWGmBottom As Double
    Public Property AWGmBottomMult As Double
    Public Property AWGlBottom As Double

    Public Property WaistGirthPlaneAngle As Double


    'Waist 2 girth
    Public Property Waist2GirthConcaveAngleLateral As Double
    ''' <summary>
    ''' The second waist section mirrors the waist section name for name, using the Waist2, W2G, SW2
    ''' and AW2G prefixes.
    ''' </summary>
    Public Property Waist2GirthConcaveAngleLateralMult As Double
    Public Property Waist2GirthConcaveAngleMedial As Double
    Public Property Waist2GirthConcaveAngleMedialMult As Double
    Public Property W2GCmQz As Double
    Public Property W2GCmQzMult As Double
    Public Property W2GClQz As Double
    Public Property W2GClQzMult As Double
    Public Property W2GCdmsCPi As Double
    Public Property W2GCdmsCPs As Double
    Public Property W2GCdmsACPt As Double
    Public Property W2GCdmsACPn As Double
    Public Property W2GCdlsCPi As Double
    Public Property W2GCdlsCPs As Double
    Public Property W2GCdlsACPt As Double
    Public Property W2GCdlsACPn As Double

    Public Property SW2m As Double
    Public Property SW2mMult As Double
    Public Property SW2l As Double
    Public Property SW2lMult As Double

    Public Property W2GConcaveOffsetLateral As Double
    Public Property W2GConcaveOffsetLateralMult As Double
    Public Property W2GConcaveOffsetMedial As Double
    Public Property W2GConcaveOffsetMedialMult As Double
    Public Property W2GConcaveOffsetLateralVertical As Double
    Public Property W2GConcaveOffsetLateralVerticalMult As Double
    Public Property W2GConcaveOffsetMedialVertical As Double
    Public Property W2GConcaveOffsetMedialVerticalMult As Double

    Public Property AW2GmBottom As Double
    Public Property AW2GmBottomMult As Double
    Public Property AW2GlBottom As Double

    Public Property Waist2GirthPlaneAngle As Double


    'Heel girth
    Public Property HeelGirthConcaveAngleLateral As Double
    ''' <summary>
    ''' The heel concave angles have no Mults, unlike the matching angles in the three other girth
    ''' sections. The heel section also has no S values and no plane angle.
    ''' </summary>
    Public Property HeelGirthConcaveAngleMedial As Double

    ''' <summary>
    ''' Heel Qz values keep their Mults, and the eight control values below follow the same per-side
    ''' CPi, CPs, ACPt, ACPn order as the other girths.
    ''' </summary>
    Public Property HGCmQz As Double
    Public Property HGCmQzMult As Double
    Public Property HGClQz As Double
    Public Property HGClQzMult As Double
    Public Property HGCdmsCPi As Double
    Public Property HGCdmsCPs As Double
    Public Property HGCdmsACPt As Double
    Public Property HGCdmsACPn As Double
    Public Property HGCdlsCPi As Double
    Public Property HGCdlsCPs As Double
    Public Property HGCdlsACPt As Double
    Public Property HGCdlsACPn As Double

    ''' <summary>
    ''' Heel offsets use the interleaved value-then-Mult order of the waist sections.
    ''' </summary>
    Public Property HGConcaveOffsetLateral As Double
    Public Property HGConcaveOffsetLateralMult As Double
    Public Property HGConcaveOffsetMedial As Double
    Public Property HGConcaveOffsetMedialMult As Double
    Public Property HGConcaveOffsetLateralVertical As Double
    Public Property HGConcaveOffsetLateralVerticalMult As Double
    Public Property HGConcaveOffsetMedialVertical As Double
    Public Property HGConcaveOffsetMedialVerticalMult As Double

    Public Property AHGmBottom As Double
    ''' <summary>
    ''' Neither heel bottom angle has a Mult.
    ''' </summary>
    Public Property AHGlBottom As Double

End Class
