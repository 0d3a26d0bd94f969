Imports Rhino.Geometry

Partial Public Class Last

#Region "Last Fields"

#Region "Heel Girth Fields"
    ''' <summary>
    ''' Every field in this class is a Double, so each starts at 0.0 until something assigns it. No
    ''' other starting value is set here, so a newly constructed Last reads zero for every
    ''' measurement, angle and multiplier.
    ''' </summary>
    Private _HeelGirthPlaneAngle As Double
#End Region

#Region "A1 Girth Fields"
    ''' <summary>
    ''' Arch1GirthConcaveAngleLateral and Arch1GirthConcaveAngleMedial have no Mult partner in this
    ''' block, while the matching Arch2 angles further down each have one. Code that treats the two
    ''' arch girths alike therefore cannot read an Arch1 concave angle multiplier from this class.
    ''' </summary>
    Private _Arch1GirthConcaveAngleLateral As Double
    Private _Arch1GirthConcaveAngleMedial As Double
    ''' <summary>
    ''' _A1GCmQz and _A1GClQz follow one pattern, each a base value stored next to its own Mult
    ''' field. The two pairs share no storage, so setting one side leaves the other side at whatever
    ''' it last held, or 0.0 if it was never set.
    ''' </summary>
    Private _A1GCmQz As Double
    ''' <summary>
    ''' A Mult field is stored separately from its base value and is never combined with it. A1GCmQz
    ''' returns the raw base, not the base times A1GCmQzMult. Like every field, a multiplier starts
    ''' at 0.0, not 1.0, so one that is never assigned reads back as zero.
    ''' </summary>
    Private _A1GCmQzMult As Double
    Private _A1GClQz As Double
    Private _A1GClQzMult As Double
    ''' <summary>
    ''' The four A1GCdms fields and the four A1GCdls fields share the suffixes CPi, CPs, ACPt and
    ''' ACPn, and none of the eight has a Mult partner. Each is set and read on its own, so a caller
    ''' that fills only the A1GCdms set leaves all four A1GCdls values at 0.0.
    ''' </summary>
    Private _A1GCdmsCPi As Double
    Private _A1GCdmsCPs As Double
    Private _A1GCdmsACPt As Double
    Private _A1GCdmsACPn As Double
    Private _A1GCdlsCPi As Double
    Private _A1GCdlsCPs As Double
    Private _A1GCdlsACPt As Double
    Private _A1GCdlsACPn As Double
    ''' <summary>
    ''' _SA1m and _SA1l each come with a Mult field, which makes four separate Doubles. For example,
    ''' after SA1m = 40 and SA1mMult = 1.1, SA1m still reads 40, and a caller that wants 44 must
    ''' multiply the two itself.
    ''' </summary>
    Private _SA1m As Double
    Private _SA1mMult As Double
    Private _SA1l As Double
    Private _SA1lMult As Double
    ''' <summary>
    ''' The A1 concave offsets come in plain and Vertical forms, each with its own Mult, which makes
    ''' eight independent Doubles. The Vertical fields are not derived from the plain ones, so
    ''' changing A1GConcaveOffsetLateral leaves A1GConcaveOffsetLateralVertical as it was.
    ''' </summary>
    Private _A1GConcaveOffsetLateral As Double
    Private _A1GConcaveOffsetLateralMult As Double
    Private _A1GConcaveOffsetMedial As Double
    Private _A1GConcaveOffsetMedialMult As Double
    Private _A1GConcaveOffsetLateralVertical As Double
    Private _A1GConcaveOffsetLateralVerticalMult As Double
    Private _A1GConcaveOffsetMedialVertical As Double
    Private _A1GConcaveOffsetMedialVerticalMult As Double
    ''' <summary>
    ''' _AA1GmBottom, _AA1GlBottom and _Arch1GirthPlaneAngle close the A1 block. The plane angle is
    ''' a field separate from _HeelGirthPlaneAngle and _Arch2GirthPlaneAngle, and nothing here keeps
    ''' the three in step.
    ''' </summary>
    Private _AA1GmBottom As Double
    Private _AA1GlBottom As Double
    Private _Arch1GirthPlaneAngle As Double
#End Region

#Region "A2 Girth Fields"
    ''' <summary>
    ''' The A2 block repeats the A1 fields with the prefix changed from A1 to A2 and adds Mult
    ''' partners for both concave angles, so it holds 31 Doubles against 29 for A1. Nothing in this
    ''' class carries a layout change made to one block over to the other.
    ''' </summary>
    Private _Arch2GirthConcaveAngleLateral As Double
    Private _Arch2GirthConcaveAngleLateralMult As Double
    Private _Arch2GirthConcaveAngleMedial As Double
    Private _Arch2GirthConcaveAngleMedialMult As Double
    Private _A2GCmQz As Double
    Private _A2GCmQzMult As Double
    Private _A2GClQz As Double
    Private _A2GClQzMult As Double
    Private _A2GCdmsCPi As Double
    Private _A2GCdmsCPs As Double
    Private _A2GCdmsACPt As Double
    Private _A2GCdmsACPn As Double
    Private _A2GCdlsCPi As Double
    Private _A2GCdlsCPs As Double
    Private _A2GCdlsACPt As Double
    Private _A2GCdlsACPn As Double
    ''' <summary>
    ''' _SA2m and _SA2l are separate from _SA1m and _SA1l. Nothing copies arch 1 values into arch 2,
    ''' so on a Last whose A2 fields are never set, each of them reads 0.0 even when the A1 fields
    ''' hold values.
    ''' </summary>
    Private _SA2m As Double
    Private _SA2mMult As Double
    Private _SA2l As Double
    Private _SA2lMult As Double
    Private _A2GConcaveOffsetLateral As Double
    Private _A2GConcaveOffsetLateralMult As Double
    Private _A2GConcaveOffsetMedial As Double
    Private _A2GConcaveOffsetMedialMult As Double
    Private _A2GConcaveOffsetLateralVertical As Double
    Private _A2GConcaveOffsetLateralVerticalMult As Double
    Private _A2GConcaveOffsetMedialVertical As Double
    Private _A2GConcaveOffsetMedialVerticalMult As Double
    Private _AA2GmBottom As Double
    Private _AA2GlBottom As Double
    Private _Arch2GirthPlaneAngle As Double
#End Region

#Region "Heel Cap Fields"
    ''' <summary>
    ''' _HCQz and _HCQzMult start the heel cap block. As with every base and Mult pair here, writing
    ''' the base without its Mult leaves the Mult at 0.0, so code that multiplies the two gets 0.0
    ''' for an unset multiplier rather than the base.
    ''' </summary>
    Private _HCQz As Double
    Private _HCQzMult As Double
    ''' <summary>
    ''' _LastBackHeight, _SO and _AKcOOp each pair with a Mult field of their own. None of the three
    ''' is derived from another field in this class.
    ''' </summary>
    Private _LastBackHeight As Double
    Private _LastBackHeightMult As Double
    Private _SO As Double
    Private _SOMult As Double
    Private _AKcOOp As Double
    Private _AKcOOpMult As Double
    ''' <summary>
    ''' _AHeelBackTop has a Mult partner but _AHeelBackBottom does not. The AHmC and AHlC angles in
    ''' the flattened block follow the same top-only pattern.
    ''' </summary>
    Private _AHeelBackTop As Double
    Private _AHeelBackTopMult As Double
    Private _AHeelBackBottom As Double

    ''' <summary>
    ''' _CHpsCPi and _CHpsCPs form a CPi and CPs pair without Mult fields, stored apart from the
    ''' heel angles above them.
    ''' </summary>
    Private _CHpsCPi As Double
    Private _CHpsCPs As Double

#End Region

#Region "Digital Fields"
    ''' <summary>
    ''' _AToeSpringExit and its Mult are the only fields in the digital region. In this file they
    ''' are reached only through AToeSpringExit and AToeSpringExitMult. Other files of the partial
    ''' Last class can still read and write the private fields directly.
    ''' </summary>
    Private _AToeSpringExit As Double
    Private _AToeSpringExitMult As Double
#End Region

#Region "Sole Forefoot Fields"

    ''' <summary>
    ''' _BallBreakPointAngle and _ToeFilletRad have Mult partners, while _ToeExpansionAngle, which
    ''' sits between them, has none.
    ''' </summary>
    Private _BallBreakPointAngle As Double
    Private _BallBreakPointAngleMult As Double
    Private _ToeExpansionAngle As Double
    Private _ToeFilletRad As Double
    Private _ToeFilletRadMult As Double
    ''' <summary>
    ''' _CVCPp and _CVCPa end in p and a, the same endings as the C1 fields further down, and
    ''' neither has a Mult partner.
    ''' </summary>
    Private _CVCPp As Double
    Private _CVCPa As Double

#End Region

#Region "Flattened Fields"


    ''' <summary>
    ''' The flattened region holds the largest group of fields. Its H-lettered and A-lettered sets
    ''' mirror each other by name, such as _HQmQz and _AQmQz, or _SHm and _SAm. The two sets are
    ''' separate Doubles, and setting one never updates the other.
    ''' </summary>
    Private _HQmQz As Double
    Private _HQmQzMult As Double
    Private _HQlQz As Double
    Private _HQlQzMult As Double
    Private _AHmCTop As Double
    Private _AHmCTopMult As Double
    Private _AHmCBottom As Double
    Private _AHlCTop As Double
    Private _AHlCTopMult As Double
    Private _AHlCBottom As Double
    Private _CHmsCPI As Double
    Private _CHmsCPS As Double
    Private _CHlsCPI As Double
    Private _CHlsCPS As Double
    ''' <summary>
    ''' _CHmCapCPi through _CHlCapCPs sit beside the _CHms and _CHls pairs but are separate fields,
    ''' so the Cap values and the plain values can differ freely.
    ''' </summary>
    Private _CHmCapCPi As Double
    Private _CHmCapCPs As Double
    Private _CHlCapCPi As Double
    Private _CHlCapCPs As Double

    ''' <summary>
    ''' _SHm and _SHl pair with Mult fields, and so does _CHCapHeight, which gives six independent
    ''' Doubles in this short group. The A-lettered set repeats the layout with _SAm, _SAl and
    ''' _CACapHeight.
    ''' </summary>
    Private _SHm As Double
    Private _SHmMult As Double
    Private _SHl As Double
    Private _SHlMult As Double
    Private _CHCapHeight As Double
    Private _CHCapHeightMult As Double

    ''' <summary>
    ''' _CHmACPi through _CAlACPs are eight CPi and CPs values without Mult partners, four in the
    ''' H-lettered set and four in the A-lettered set.
    ''' </summary>
    Private _CHmACPi As Double
    Private _CHmACPs As Double
    Private _CHlACPi As Double
    Private _CHlACPs As Double
    Private _CAmACPi As Double
    Private _CAmACPs As Double
    Private _CAlACPi As Double
    Private _CAlACPs As Double

    ''' <summary>
    ''' _CDpExtensionCPi/CPs and _CHpExtensionCPi/CPs match the ACDpExtensionTop and
    ''' ACHpExtensionTop angles below in name only. No code in this class links them.
    ''' </summary>
    Private _CDpExtensionCPi As Double
    Private _CDpExtensionCPs As Double
    Private _CHpExtensionCPi As Double
    Private _CHpExtensionCPs As Double


    ''' <summary>
    ''' The six top angles from _ACHmATop to _ACDpExtensionTop each carry a Mult partner, twelve
    ''' Doubles in all.
    ''' </summary>
    Private _ACHmATop As Double
    Private _ACHmATopMult As Double
    Private _ACHlATop As Double
    Private _ACHlATopMult As Double
    Private _ACAmATop As Double
    Private _ACAmATopMult As Double
    Private _ACAlATop As Double
    Private _ACAlATopMult As Double
    Private _ACHpExtensionTop As Double
    Private _ACHpExtensionTopMult As Double
    Private _ACDpExtensionTop As Double
    Private _ACDpExtensionTopMult As Double

    ''' <summary>
    ''' _AQmQz and _AQlQz repeat the _HQmQz and _HQlQz pattern with Mult fields. _AAmCTop and
    ''' _AAlCTop have Mult partners, while _AAmCBottom and _AAlCBottom do not.
    ''' </summary>
    Private _AQmQz As Double
    Private _AQmQzMult As Double
    Private _AQlQz As Double
    Private _AQlQzMult As Double
    Private _AAmCTop As Double
    Private _AAmCTopMult As Double
    Private _AAmCBottom As Double
    Private _AAlCTop As Double
    Private _AAlCTopMult As Double
    Private _AAlCBottom As Double

    ''' <summary>
    ''' _CAmsCPi through _CAlCapCPs use lowercase i and s endings throughout, unlike the capitalized
    ''' _CHmsCPI group. Lookups by string have to follow each group's own spelling.
    ''' </summary>
    Private _CAmsCPi As Double
    Private _CAmsCPs As Double
    Private _CAlsCPi As Double
    Private _CAlsCPs As Double
    Private _CAmCapCPi As Double
    Private _CAmCapCPs As Double
    Private _CAlCapCPi As Double
    Private _CAlCapCPs As Double

    Private _SAm As Double
    Private _SAmMult As Double
    Private _SAl As Double
    Private _SAlMult As Double
    Private _CACapHeight As Double
    Private _CACapHeightMult As Double

    ''' <summary>
    ''' The TmCS group holds Theta, R, Radius and ExitAngle, each with a Mult, plus _TmCSsLineAngle
    ''' with none. R and Radius are separate fields, so setting TmCSR to 10 leaves TmCSRadius
    ''' unchanged.
    ''' </summary>
    Private _TmCSTheta As Double
    Private _TmCSThetaMult As Double
    Private _TmCSR As Double
    Private _TmCSRMult As Double
    Private _TmCSsLineAngle As Double

    Private _TmCSRadius As Double
    Private _TmCSRadiusMult As Double
    Private _TmCSExitAngle As Double
    Private _TmCSExitAngleMult As Double

    ''' <summary>
    ''' _STm and its Mult sit between the TmCS and TlCS groups. Each is an independent Double, and
    ''' no storage ties it to either group.
    ''' </summary>
    Private _STm As Double
    Private _STmMult As Double
    ''' <summary>
    ''' The TlCS group repeats the TmCS layout field for field: Theta and R with Mults, sLineAngle
    ''' without one, then Radius and ExitAngle with Mults. _STl and its Mult follow.
    ''' </summary>
    Private _TlCSTheta As Double
    Private _TlCSThetaMult As Double
    Private _TlCSR As Double
    Private _TlCSRMult As Double
    Private _TlCSsLineAngle As Double

    Private _TlCSRadius As Double
    Private _TlCSRadiusMult As Double

    Private _TlCSExitAngle As Double
    Private _TlCSExitAngleMult As Double
    Private _STl As Double
    Private _STlMult As Double

    ''' <summary>
    ''' The TaCS group stores Theta, R, sLineAngle and Radius, each with a Mult, and then _STa. Its
    ''' layout differs from TmCS and TlCS in more than the line angle.
    ''' </summary>
    Private _TaCSTheta As Double
    Private _TaCSThetaMult As Double
    Private _TaCSR As Double
    Private _TaCSRMult As Double
    Private _TaCSsLineAngle As Double
    Private _TaCSsLineAngleMult As Double


    Private _TaCSRadius As Double
    Private _TaCSRadiusMult As Double
    Private _STa As Double
    Private _STaMult As Double

    ''' <summary>
    ''' The four TCSF CPi and CPs values have no Mult partners, and neither do the two start angles
    ''' after them, _ATCSFmStart and _ATCSFlstart.
    ''' </summary>
    Private _TCSFmsCPi As Double
    Private _TCSFmsCPs As Double
    Private _TCSFlsCPi As Double
    Private _TCSFlsCPs As Double

    Private _ATCSFmStart As Double
    Private _ATCSFlstart As Double


    ''' <summary>
    ''' _SMm and _SMl, each with a Mult, lead the MmCS and MlCS groups. Those groups store Theta and
    ''' R with Mult partners, plus start and end angles without them.
    ''' </summary>
    Private _SMm As Double
    Private _SMmMult As Double
    Private _SMl As Double
    Private _SMlMult As Double
    Private _MmCSTheta As Double
    Private _MmCSThetaMult As Double
    Private _MmCSR As Double
    Private _MmCSRMult As Double
    Private _MmCSstartAngle As Double
    Private _MmCSendAngle As Double
    Private _MlCSTheta As Double
    Private _MlCSThetaMult As Double
    Private _MlCSR As Double
    Private _MlCSRMult As Double
    Private _MlCSstartAngle As Double
    Private _MlCSendAngle As Double

    ''' <summary>
    ''' The eight C1 fields come in four pairs ending in CPp and CPa, one pair for each of Cmp, Clp,
    ''' Cma and Cla. None has a Mult, and each is read back exactly as stored.
    ''' </summary>
    Private _C1CmpCPp As Double
    Private _C1CmpCPa As Double
    Private _C1ClpCPp As Double
    Private _C1ClpCPa As Double
    Private _C1CmaCPp As Double
    Private _C1CmaCPa As Double
    Private _C1ClaCPp As Double
    Private _C1ClaCPa As Double

    ''' <summary>
    ''' The anterior values are kept as four separate Doubles, a z and a y for each of two sides,
    ''' not as a vector. Setting a z value leaves its y value untouched.
    ''' </summary>
    Private _A1CAnteriorMedialz As Double
    Private _A1CAnteriorMedialy As Double
    Private _A1CAnteriorLateralz As Double
    Private _A1CAnteriorLateraly As Double

    ''' <summary>
    ''' The CLTW pointed toe fields start with exit angles and arc plane tilt angles, each with a
    ''' Mult. Four start yaw and pitch angles follow without one.
    ''' </summary>
    Private _CLTWPointedToeMedialExitAngle As Double
    Private _CLTWPointedToeMedialExitAngleMult As Double
    Private _CLTWPointedToeLateralExitAngle As Double
    Private _CLTWPointedToeLateralExitAngleMult As Double

    Private _CLTWPointedToeArcPlaneTiltAngleMedial As Double
    Private _CLTWPointedToeArcPlaneTiltAngleMedialMult As Double
    Private _CLTWPointedToeArcPlaneTiltAngleLateral As Double
    Private _CLTWPointedToeArcPlaneTiltAngleLateralMult As Double
    Private _CLTWPointedToeLateralStartYawAngle As Double
    Private _CLTWPointedToeLateralStartPitchAngle As Double
    Private _CLTWPointedToeMedialStartYawAngle As Double
    Private _CLTWPointedToeMedialStartPitchAngle As Double

    ''' <summary>
    ''' Round2 has only the arc plane tilt angles, each with a Mult. There are no Round2 exit, yaw
    ''' or pitch fields.
    ''' </summary>
    Private _CLTWRound2ToeArcPlaneTiltAngleMedial As Double
    Private _CLTWRound2ToeArcPlaneTiltAngleMedialMult As Double
    Private _CLTWRound2ToeArcPlaneTiltAngleLateral As Double
    Private _CLTWRound2ToeArcPlaneTiltAngleLateralMult As Double


#End Region

#End Region

#Region "Last Properties"

#Region "Heel Girth Properties"
    ''' <summary>
    ''' Each Double property below passes straight through to its backing field. The getter returns
    ''' the field, and the setter stores the value exactly as given. No range, sign or unit check is
    ''' made, so NaN, infinities, negatives and zero are all kept. No event is raised and nothing is
    ''' recalculated when a value changes.
    ''' </summary>
    Public Property HeelGirthPlaneAngle As Double
        Get
            ' Double is a value type, so the getter hands back a copy of the number. Changing the
            ' returned value in caller code has no effect on the stored field.
            Return _HeelGirthPlaneAngle
        End Get
        Set(value As Double)
            ' The setter does not compare the old and new values, so assigning the same value
            ' again has no effect beyond the store.
            _HeelGirthPlaneAngle = value
        End Set
    End Property
#End Region

#Region "A1 Girth Properties"
    ''' <summary>
    ''' Reading this property before any assignment returns 0.0. A caller cannot tell that apart
    ''' from an explicit zero, because no flag records whether the value was set.
    ''' </summary>
    Public Property Arch1GirthConcaveAngleLateral As Double
        Get
            Return _Arch1GirthConcaveAngleLateral
        End Get
        Set(value As Double)
            _Arch1GirthConcaveAngleLateral = value
        End Set
    End Property

    Public Property Arch1GirthConcaveAngleMedial As Double
        Get
            Return _Arch1GirthConcaveAngleMedial
        End Get
        Set(value As Double)
            _Arch1GirthConcaveAngleMedial = value
        End Set
    End Property

    ''' <summary>
    ''' A1GCmQz and A1GCmQzMult are written in separate statements, and nothing here locks the pair.
    ''' A reader on another thread may see the new base alongside the old multiplier.
    ''' </summary>
    Public Property A1GCmQz As Double
        Get
            Return _A1GCmQz
        End Get
        Set(value As Double)
            _A1GCmQz = value
        End Set
    End Property

    Public Property A1GCmQzMult As Double
        Get
            Return _A1GCmQzMult
        End Get
        Set(value As Double)
            _A1GCmQzMult = value
        End Set
    End Property

    Public Property A1GClQz As Double
        Get
            Return _A1GClQz
        End Get
        Set(value As Double)
            _A1GClQz = value
        End Set
    End Property

    Public Property A1GClQzMult As Double
        Get
            Return _A1GClQzMult
        End Get
        Set(value As Double)
            _A1GClQzMult = value
        End Set
    End Property

    ''' <summary>
    ''' The setter only stores, so copying a value from one Last to another, as in other.A1GCdmsCPi
    ''' = A1GCdmsCPi, gives an exact copy of the Double.
    ''' </summary>
    Public Property A1GCdmsCPi As Double
        Get
            Return _A1GCdmsCPi
        End Get
        Set(value As Double)
            _A1GCdmsCPi = value
        End Set
    End Property

    Public Property A1GCdmsCPs As Double
        Get
            Return _A1GCdmsCPs
        End Get
        Set(value As Double)
            _A1GCdmsCPs = value
        End Set
    End Property

    Public Property A1GCdmsACPt As Double
        Get
            Return _A1GCdmsACPt
        End Get
        Set(value As Double)
            _A1GCdmsACPt = value
        End Set
    End Property

    Public Property A1GCdmsACPn As Double
        Get
            Return _A1GCdmsACPn
        End Get
        Set(value As Double)
            _A1GCdmsACPn = value
        End Set
    End Property

    Public Property A1GCdlsCPi As Double
        Get
            Return _A1GCdlsCPi
        End Get
        Set(value As Double)
            _A1GCdlsCPi = value
        End Set
    End Property

    Public Property A1GCdlsCPs As Double
        Get
            Return _A1GCdlsCPs
        End Get
        Set(value As Double)
            _A1GCdlsCPs = value
        End Set
    End Property

    Public Property A1GCdlsACPt As Double
        Get
            Return _A1GCdlsACPt
        End Get
        Set(value As Double)
            _A1GCdlsACPt = value
        End Set
    End Property

    Public Property A1GCdlsACPn As Double
        Get
            Return _A1GCdlsACPn
        End Get
        Set(value As Double)
            _A1GCdlsACPn = value
        End Set
    End Property

    ''' <summary>
    ''' SA1m stores the base only. With SA1m = 40 and SA1mMult never set, SA1mMult reads 0.0, so a
    ''' product formed by a caller comes out as 0.0, not 40.
    ''' </summary>
    Public Property SA1m As Double
        Get
            Return _SA1m
        End Get
        Set(value As Double)
            _SA1m = value
        End Set
    End Property

    Public Property SA1mMult As Double
        Get
            Return _SA1mMult
        End Get
        Set(value As Double)
            _SA1mMult = value
        End Set
    End Property

    Public Property SA1l As Double
        Get
            Return _SA1l
        End Get
        Set(value As Double)
            _SA1l = value
        End Set
    End Property

    Public Property SA1lMult As Double
        Get
            Return _SA1lMult
        End Get
        Set(value As Double)
            _SA1lMult = value
        End Set
    End Property

    ''' <summary>
    ''' Private fields are visible across every file of the partial Last class. Logic added to this
    ''' setter would therefore not cover writes made to _A1GConcaveOffsetLateral directly from those
    ''' other files.
    ''' </summary>
    Public Property A1GConcaveOffsetLateral As Double
        Get
            Return _A1GConcaveOffsetLateral
        End Get
        Set(value As Double)
            _A1GConcaveOffsetLateral = value
        End Set
    End Property

    Public Property A1GConcaveOffsetLateralMult As Double
        Get
            Return _A1GConcaveOffsetLateralMult
        End Get
        Set(value As Double)
            _A1GConcaveOffsetLateralMult = value
        End Set
    End Property

    Public Property A1GConcaveOffsetMedial As Double
        Get
            Return _A1GConcaveOffsetMedial
        End Get
        Set(value As Double)
            _A1GConcaveOffsetMedial = value
        End Set
    End Property

    Public Property A1GConcaveOffsetMedialMult As Double
        Get
            Return _A1GConcaveOffsetMedialMult
        End Get
        Set(value As Double)
            _A1GConcaveOffsetMedialMult = value
        End Set
    End Property

    Public Property A1GConcaveOffsetLateralVertical As Double
        Get
            Return _A1GConcaveOffsetLateralVertical
        End Get
        Set(value As Double)
            _A1GConcaveOffsetLateralVertical = value
        End Set
    End Property

    Public Property A1GConcaveOffsetLateralVerticalMult As Double
        Get
            Return _A1GConcaveOffsetLateralVerticalMult
        End Get
        Set(value As Double)
            _A1GConcaveOffsetLateralVerticalMult = value
        End Set
    End Property

    Public Property A1GConcaveOffsetMedialVertical As Double
        Get
            Return _A1GConcaveOffsetMedialVertical
        End Get
        Set(value As Double)
            _A1GConcaveOffsetMedialVertical = value
        End Set
    End Property

    Public Property A1GConcaveOffsetMedialVerticalMult As Double
        Get
            Return _A1GConcaveOffsetMedialVerticalMult
        End Get
        Set(value As Double)
            _A1GConcaveOffsetMedialVerticalMult = value
        End Set
    End Property

    ''' <summary>
    ''' AA1GmBottom and AA1GlBottom are plain Doubles without Mult partners.
    ''' </summary>
    Public Property AA1GmBottom As Double
        Get
            Return _AA1GmBottom
        End Get
        Set(value As Double)
            _AA1GmBottom = value
        End Set
    End Property

    Public Property AA1GlBottom As Double
        Get
            Return _AA1GlBottom
        End Get
        Set(value As Double)
            _AA1GlBottom = value
        End Set
    End Property

    ''' <summary>
    ''' Arch1GirthPlaneAngle is not tied to HeelGirthPlaneAngle or Arch2GirthPlaneAngle. Setting it
    ''' to 15 leaves both of the others as they were.
    ''' </summary>
    Public Property Arch1GirthPlaneAngle As Double
        Get
            Return _Arch1GirthPlaneAngle
        End Get
        Set(value As Double)
            _Arch1GirthPlaneAngle = value
        End Set
    End Property
#End Region

#Region "A2 Girth Properties"
    ''' <summary>
    ''' Unlike Arch1GirthConcaveAngleLateral, this angle has a Mult property directly after it.
    ''' </summary>
    Public Property Arch2GirthConcaveAngleLateral As Double
        Get
            Return _Arch2GirthConcaveAngleLateral
        End Get
        Set(value As Double)
            _Arch2GirthConcaveAngleLateral = value
        End Set
    End Property

    ''' <summary>
    ''' Arch2GirthConcaveAngleLateralMult has no Arch1 counterpart, so code that copies A2 settings
    ''' into A1 has nowhere to put this value.
    ''' </summary>
    Public Property Arch2GirthConcaveAngleLateralMult As Double
        Get
            Return _Arch2GirthConcaveAngleLateralMult
        End Get
        Set(value As Double)
            _Arch2GirthConcaveAngleLateralMult = value
        End Set
    End Property

    Public Property Arch2GirthConcaveAngleMedial As Double
        Get
            Return _Arch2GirthConcaveAngleMedial
        End Get
        Set(value As Double)
            _Arch2GirthConcaveAngleMedial = value
        End Set
    End Property

    Public Property Arch2GirthConcaveAngleMedialMult As Double
        Get
            Return _Arch2GirthConcaveAngleMedialMult
        End Get
        Set(value As Double)
            _Arch2GirthConcaveAngleMedialMult = value
        End Set
    End Property

    Public Property A2GCmQz As Double
        Get
            Return _A2GCmQz
        End Get
        Set(value As Double)
            _A2GCmQz = value
        End Set
    End Property

    Public Property A2GCmQzMult As Double
        Get
            Return _A2GCmQzMult
        End Get
        Set(value As Double)
            _A2GCmQzMult = value
        End Set
    End Property

    Public Property A2GClQz As Double
        Get
            Return _A2GClQz
        End Get
        Set(value As Double)
            _A2GClQz = value
        End Set
    End Property

    Public Property A2GClQzMult As Double
        Get
            Return _A2GClQzMult
        End Get
        Set(value As Double)
            _A2GClQzMult = value
        End Set
    End Property

    Public Property A2GCdmsCPi As Double
        Get
            Return _A2GCdmsCPi
        End Get
        Set(value As Double)
            _A2GCdmsCPi = value
        End Set
    End Property

    Public Property A2GCdmsCPs As Double
        Get
            Return _A2GCdmsCPs
        End Get
        Set(value As Double)
            _A2GCdmsCPs = value
        End Set
    End Property

    Public Property A2GCdmsACPt As Double
        Get
            Return _A2GCdmsACPt
        End Get
        Set(value As Double)
            _A2GCdmsACPt = value
        End Set
    End Property

    Public Property A2GCdmsACPn As Double
        Get
            Return _A2GCdmsACPn
        End Get
        Set(value As Double)
            _A2GCdmsACPn = value
        End Set
    End Property

    Public Property A2GCdlsCPi As Double
        Get
            Return _A2GCdlsCPi
        End Get
        Set(value As Double)
            _A2GCdlsCPi = value
        End Set
    End Property

    Public Property A2GCdlsCPs As Double
        Get
            Return _A2GCdlsCPs
        End Get
        Set(value As Double)
            _A2GCdlsCPs = value
        End Set
    End Property

    Public Property A2GCdlsACPt As Double
        Get
            Return _A2GCdlsACPt
        End Get
        Set(value As Double)
            _A2GCdlsACPt = value
        End Set
    End Property

    Public Property A2GCdlsACPn As Double
        Get
            Return _A2GCdlsACPn
        End Get
        Set(value As Double)
            _A2GCdlsACPn = value
        End Set
    End Property

    Public Property SA2m As Double
        Get
            Return _SA2m
        End Get
        Set(value As Double)
            _SA2m = value
        End Set
    End Property

    Public Property SA2mMult As Double
        Get
            Return _SA2mMult
        End Get
        Set(value As Double)
            _SA2mMult = value
        End Set
    End Property

    Public Property SA2l As Double
        Get
            Return _SA2l
        End Get
        Set(value As Double)
            _SA2l = value
        End Set
    End Property

    Public Property SA2lMult As Double
        Get
            Return _SA2lMult
        End Get
        Set(value As Double)
            _SA2lMult = value
        End Set
    End Property

    Public Property A2GConcaveOffsetLateral As Double
        Get
            Return _A2GConcaveOffsetLateral
        End Get
        Set(value As Double)
            _A2GConcaveOffsetLateral = value
        End Set
    End Property

    Public Property A2GConcaveOffsetLateralMult As Double
        Get
            Return _A2GConcaveOffsetLateralMult
        End Get
        Set(value As Double)
            _A2GConcaveOffsetLateralMult = value
        End Set
    End Property

    Public Property A2GConcaveOffsetMedial As Double
        Get
            Return _A2GConcaveOffsetMedial
        End Get
        Set(value As Double)
            _A2GConcaveOffsetMedial = value
        End Set
    End Property

    Public Property A2GConcaveOffsetMedialMult As Double
        Get
            Return _A2GConcaveOffsetMedialMult
        End Get
        Set(value As Double)
            _A2GConcaveOffsetMedialMult = value
        End Set
    End Property

    Public Property A2GConcaveOffsetLateralVertical As Double
        Get
            Return _A2GConcaveOffsetLateralVertical
        End Get
        Set(value As Double)
            _A2GConcaveOffsetLateralVertical = value
        End Set
    End Property

    Public Property A2GConcaveOffsetLateralVerticalMult As Double
        Get
            Return _A2GConcaveOffsetLateralVerticalMult
        End Get
        Set(value As Double)
            _A2GConcaveOffsetLateralVerticalMult = value
        End Set
    End Property

    Public Property A2GConcaveOffsetMedialVertical As Double
        Get
            Return _A2GConcaveOffsetMedialVertical
        End Get
        Set(value As Double)
            _A2GConcaveOffsetMedialVertical = value
        End Set
    End Property

    Public Property A2GConcaveOffsetMedialVerticalMult As Double
        Get
            Return _A2GConcaveOffsetMedialVerticalMult
        End Get
        Set(value As Double)
            _A2GConcaveOffsetMedialVerticalMult = value
        End Set
    End Property

    Public Property AA2GmBottom As Double
        Get
            Return _AA2GmBottom
        End Get
        Set(value As Double)
            _AA2GmBottom = value
        End Set
    End Property

    Public Property AA2GlBottom As Double
        Get
            Return _AA2GlBottom
        End Get
        Set(value As Double)
            _AA2GlBottom = value
        End Set
    End Property

    Public Property Arch2GirthPlaneAngle As Double
        Get
            Return _Arch2GirthPlaneAngle
        End Get
        Set(value As Double)
            _Arch2GirthPlaneAngle = value
        End Set
    End Property
#End Region

#Region "Heel Cap Properties"
    ''' <summary>
    ''' HCQz and HCQ are separate: one is a Double and the other a Point3d. Moving HCQ does not
    ''' change HCQz.
    ''' </summary>
    Public Property HCQz As Double
        Get
            Return _HCQz
        End Get
        Set(value As Double)
            _HCQz = value
        End Set
    End Property

    Public Property HCQzMult As Double
        Get
            Return _HCQzMult
        End Get
        Set(value As Double)
            _HCQzMult = value
        End Set
    End Property

    ''' <summary>
    ''' A NaN stored here comes back as NaN. Because NaN = NaN is False in Visual Basic, code that
    ''' later tests this value for equality with what it wrote sees a mismatch.
    ''' </summary>
    Public Property LastBackHeight As Double
        Get
            Return _LastBackHeight
        End Get
        Set(value As Double)
            _LastBackHeight = value
        End Set
    End Property

    Public Property LastBackHeightMult As Double
        Get
            Return _LastBackHeightMult
        End Get
        Set(value As Double)
            _LastBackHeightMult = value
        End Set
    End Property

    Public Property SO As Double
        Get
            Return _SO
        End Get
        Set(value As Double)
            _SO = value
        End Set
    End Property

    Public Property SOMult As Double
        Get
            Return _SOMult
        End Get
        Set(value As Double)
            _SOMult = value
        End Set
    End Property

    Public Property AKcOOp As Double
        Get
            Return _AKcOOp
        End Get
        Set(value As Double)
            _AKcOOp = value
        End Set
    End Property

    Public Property AKcOOpMult As Double
        Get
            Return _AKcOOpMult
        End Get
        Set(value As Double)
            _AKcOOpMult = value
        End Set
    End Property

    Public Property AHeelBackTop As Double
        Get
            Return _AHeelBackTop
        End Get
        Set(value As Double)
            _AHeelBackTop = value
        End Set
    End Property

    Public Property AHeelBackTopMult As Double
        Get
            Return _AHeelBackTopMult
        End Get
        Set(value As Double)
            _AHeelBackTopMult = value
        End Set
    End Property

    ''' <summary>
    ''' AHeelBackBottom has no Mult property, so no AHeelBackBottomMult exists to read alongside it.
    ''' </summary>
    Public Property AHeelBackBottom As Double
        Get
            Return _AHeelBackBottom
        End Get
        Set(value As Double)
            _AHeelBackBottom = value
        End Set
    End Property

    ''' <summary>
    ''' CHpsCPi and CHpsCPs have no Mult properties, and each is stored as a plain value.
    ''' </summary>
    Public Property CHpsCPi As Double
        Get
            Return _CHpsCPi
        End Get
        Set(value As Double)
            _CHpsCPi = value
        End Set
    End Property

    Public Property CHpsCPs As Double
        Get
            Return _CHpsCPs
        End Get
        Set(value As Double)
            _CHpsCPs = value
        End Set
    End Property
#End Region

#Region "Digital Properties"
    ''' <summary>
    ''' AToeSpringExit and AToeSpringExitMult are the only members of the digital region.
    ''' </summary>
    Public Property AToeSpringExit As Double
        Get
            Return _AToeSpringExit
        End Get
        Set(value As Double)
            _AToeSpringExit = value
        End Set
    End Property

    Public Property AToeSpringExitMult As Double
        Get
            Return _AToeSpringExitMult
        End Get
        Set(value As Double)
            _AToeSpringExitMult = value
        End Set
    End Property
#End Region

#Region "Sole Forefoot Properties"
    Public Property BallBreakPointAngle As Double
        Get
            Return _BallBreakPointAngle
        End Get
        Set(value As Double)
            _BallBreakPointAngle = value
        End Set
    End Property

    Public Property BallBreakPointAngleMult As Double
        Get
            Return _BallBreakPointAngleMult
        End Get
        Set(value As Double)
            _BallBreakPointAngleMult = value
        End Set
    End Property

    ''' <summary>
    ''' ToeExpansionAngle has no Mult, so it is the one value in this region that stands alone
    ''' between two base and Mult pairs.
    ''' </summary>
    Public Property ToeExpansionAngle As Double
        Get
            Return _ToeExpansionAngle
        End Get
        Set(value As Double)
            _ToeExpansionAngle = value
        End Set
    End Property

    Public Property ToeFilletRad As Double
        Get
            Return _ToeFilletRad
        End Get
        Set(value As Double)
            _ToeFilletRad = value
        End Set
    End Property

    Public Property ToeFilletRadMult As Double
        Get
            Return _ToeFilletRadMult
        End Get
        Set(value As Double)
            _ToeFilletRadMult = value
        End Set
    End Property

    Public Property CVCPp As Double
        Get
            Return _CVCPp
        End Get
        Set(value As Double)
            _CVCPp = value
        End Set
    End Property

    Public Property CVCPa As Double
        Get
            Return _CVCPa
        End Get
        Set(value As Double)
            _CVCPa = value
        End Set
    End Property
#End Region

#Region "Flattened Properties"
    ''' <summary>
    ''' HQmQz and AQmQz are different properties with different fields, and nothing keeps them
    ''' equal.
    ''' </summary>
    Public Property HQmQz As Double
        Get
            Return _HQmQz
        End Get
        Set(value As Double)
            _HQmQz = value
        End Set
    End Property

    Public Property HQmQzMult As Double
        Get
            Return _HQmQzMult
        End Get
        Set(value As Double)
            _HQmQzMult = value
        End Set
    End Property

    Public Property HQlQz As Double
        Get
            Return _HQlQz
        End Get
        Set(value As Double)
            _HQlQz = value
        End Set
    End Property

    Public Property HQlQzMult As Double
        Get
            Return _HQlQzMult
        End Get
        Set(value As Double)
            _HQlQzMult = value
        End Set
    End Property

    Public Property AHmCTop As Double
        Get
            Return _AHmCTop
        End Get
        Set(value As Double)
            _AHmCTop = value
        End Set
    End Property

    Public Property AHmCTopMult As Double
        Get
            Return _AHmCTopMult
        End Get
        Set(value As Double)
            _AHmCTopMult = value
        End Set
    End Property

    ''' <summary>
    ''' AHmCBottom and AHlCBottom have no Mult partners, while the Top angles do.
    ''' </summary>
    Public Property AHmCBottom As Double
        Get
            Return _AHmCBottom
        End Get
        Set(value As Double)
            _AHmCBottom = value
        End Set
    End Property

    Public Property AHlCTop As Double
        Get
            Return _AHlCTop
        End Get
        Set(value As Double)
            _AHlCTop = value
        End Set
    End Property

    Public Property AHlCTopMult As Double
        Get
            Return _AHlCTopMult
        End Get
        Set(value As Double)
            _AHlCTopMult = value
        End Set
    End Property

    Public Property AHlCBottom As Double
        Get
            Return _AHlCBottom
        End Get
        Set(value As Double)
            _AHlCBottom = value
        End Set
    End Property

    ''' <summary>
    ''' Visual Basic matches names without regard to case, so code in this language can write
    ''' CHmsCPi and still reach this property. Lookups by string, such as reflection with default
    ''' binding, compare case exactly and need CHmsCPI spelled as declared.
    ''' </summary>
    Public Property CHmsCPI As Double
        Get
            ' The backing field is also spelled _CHmsCPI, so the property and field match in case.
            ' Changing the case of either name would not change which member Visual Basic code
            ' binds to.
            Return _CHmsCPI
        End Get
        Set(value As Double)
            _CHmsCPI = value
        End Set
    End Property

    Public Property CHmsCPS As Double
        Get
            Return _CHmsCPS
        End Get
        Set(value As Double)
            _CHmsCPS = value
        End Set
    End Property

    Public Property CHlsCPI As Double
        Get
            Return _CHlsCPI
        End Get
        Set(value As Double)
            _CHlsCPI = value
        End Set
    End Property

    Public Property CHlsCPS As Double
        Get
            Return _CHlsCPS
        End Get
        Set(value As Double)
            _CHlsCPS = value
        End Set
    End Property

    Public Property CHmCapCPi As Double
        Get
            Return _CHmCapCPi
        End Get
        Set(value As Double)
            _CHmCapCPi = value
        End Set
    End Property

    ''' <summary>
    ''' CHmCapCPs differs from DCHmCapCPS in letter case only. The D prefix keeps them distinct, and
    ''' VB's case-insensitive lookup applies to each.
    ''' </summary>
    Public Property CHmCapCPs As Double
        Get
            Return _CHmCapCPs
        End Get
        Set(value As Double)
            _CHmCapCPs = value
        End Set
    End Property

    Public Property CHlCapCPi As Double
        Get
            Return _CHlCapCPi
        End Get
        Set(value As Double)
            _CHlCapCPi = value
        End Set
    End Property

    Public Property CHlCapCPs As Double
        Get
            Return _CHlCapCPs
        End Get
        Set(value As Double)
            _CHlCapCPs = value
        End Set
    End Property

    Public Property SHm As Double
        Get
            Return _SHm
        End Get
        Set(value As Double)
            _SHm = value
        End Set
    End Property

    Public Property SHmMult As Double
        Get
            Return _SHmMult
        End Get
        Set(value As Double)
            _SHmMult = value
        End Set
    End Property

    Public Property SHl As Double
        Get
            Return _SHl
        End Get
        Set(value As Double)
            _SHl = value
        End Set
    End Property

    Public Property SHlMult As Double
        Get
            Return _SHlMult
        End Get
        Set(value As Double)
            _SHlMult = value
        End Set
    End Property

    Public Property CHCapHeight As Double
        Get
            Return _CHCapHeight
        End Get
        Set(value As Double)
            _CHCapHeight = value
        End Set
    End Property

    Public Property CHCapHeightMult As Double
        Get
            Return _CHCapHeightMult
        End Get
        Set(value As Double)
            _CHCapHeightMult = value
        End Set
    End Property

    Public Property CHmACPi As Double
        Get
            Return _CHmACPi
        End Get
        Set(value As Double)
            _CHmACPi = value
        End Set
    End Property

    Public Property CHmACPs As Double
        Get
            Return _CHmACPs
        End Get
        Set(value As Double)
            _CHmACPs = value
        End Set
    End Property

    Public Property CHlACPi As Double
        Get
            Return _CHlACPi
        End Get
        Set(value As Double)
            _CHlACPi = value
        End Set
    End Property

    Public Property CHlACPs As Double
        Get
            Return _CHlACPs
        End Get
        Set(value As Double)
            _CHlACPs = value
        End Set
    End Property

    Public Property CAmACPi As Double
        Get
            Return _CAmACPi
        End Get
        Set(value As Double)
            _CAmACPi = value
        End Set
    End Property

    Public Property CAmACPs As Double
        Get
            Return _CAmACPs
        End Get
        Set(value As Double)
            _CAmACPs = value
        End Set
    End Property

    Public Property CAlACPi As Double
        Get
            Return _CAlACPi
        End Get
        Set(value As Double)
            _CAlACPi = value
        End Set
    End Property

    Public Property CAlACPs As Double
        Get
            Return _CAlACPs
        End Get
        Set(value As Double)
            _CAlACPs = value
        End Set
    End Property

    Public Property CDpExtensionCPi As Double
        Get
            Return _CDpExtensionCPi
        End Get
        Set(value As Double)
            _CDpExtensionCPi = value
        End Set
    End Property

    Public Property CDpExtensionCPs As Double
        Get
            Return _CDpExtensionCPs
        End Get
        Set(value As Double)
            _CDpExtensionCPs = value
        End Set
    End Property

    Public Property CHpExtensionCPi As Double
        Get
            Return _CHpExtensionCPi
        End Get
        Set(value As Double)
            _CHpExtensionCPi = value
        End Set
    End Property

    Public Property CHpExtensionCPs As Double
        Get
            Return _CHpExtensionCPs
        End Get
        Set(value As Double)
            _CHpExtensionCPs = value
        End Set
    End Property

    ''' <summary>
    ''' Each of the six top angle properties is followed directly by its Mult property, and the pair
    ''' is set and read separately.
    ''' </summary>
    Public Property ACHmATop As Double
        Get
            Return _ACHmATop
        End Get
        Set(value As Double)
            _ACHmATop = value
        End Set
    End Property

    Public Property ACHmATopMult As Double
        Get
            Return _ACHmATopMult
        End Get
        Set(value As Double)
            _ACHmATopMult = value
        End Set
    End Property

    Public Property ACHlATop As Double
        Get
            Return _ACHlATop
        End Get
        Set(value As Double)
            _ACHlATop = value
        End Set
    End Property

    Public Property ACHlATopMult As Double
        Get
            Return _ACHlATopMult
        End Get
        Set(value As Double)
            _ACHlATopMult = value
        End Set
    End Property

    Public Property ACAmATop As Double
        Get
            Return _ACAmATop
        End Get
        Set(value As Double)
            _ACAmATop = value
        End Set
    End Property

    Public Property ACAmATopMult As Double
        Get
            Return _ACAmATopMult
        End Get
        Set(value As Double)
            _ACAmATopMult = value
        End Set
    End Property

    Public Property ACAlATop As Double
        Get
            Return _ACAlATop
        End Get
        Set(value As Double)
            _ACAlATop = value
        End Set
    End Property

    Public Property ACAlATopMult As Double
        Get
            Return _ACAlATopMult
        End Get
        Set(value As Double)
            _ACAlATopMult = value
        End Set
    End Property

    Public Property ACHpExtensionTop As Double
        Get
            Return _ACHpExtensionTop
        End Get
        Set(value As Double)
            _ACHpExtensionTop = value
        End Set
    End Property

    Public Property ACHpExtensionTopMult As Double
        Get
            Return _ACHpExtensionTopMult
        End Get
        Set(value As Double)
            _ACHpExtensionTopMult = value
        End Set
    End Property

    Public Property ACDpExtensionTop As Double
        Get
            Return _ACDpExtensionTop
        End Get
        Set(value As Double)
            _ACDpExtensionTop = value
        End Set
    End Property

    Public Property ACDpExtensionTopMult As Double
        Get
            Return _ACDpExtensionTopMult
        End Get
        Set(value As Double)
            _ACDpExtensionTopMult = value
        End Set
    End Property

    Public Property AQmQz As Double
        Get
            Return _AQmQz
        End Get
        Set(value As Double)
            _AQmQz = value
        End Set
    End Property

    Public Property AQmQzMult As Double
        Get
            Return _AQmQzMult
        End Get
        Set(value As Double)
            _AQmQzMult = value
        End Set
    End Property

    Public Property AQlQz As Double
        Get
            Return _AQlQz
        End Get
        Set(value As Double)
            _AQlQz = value
        End Set
    End Property

    Public Property AQlQzMult As Double
        Get
            Return _AQlQzMult
        End Get
        Set(value As Double)
            _AQlQzMult = value
        End Set
    End Property

    Public Property AAmCTop As Double
        Get
            Return _AAmCTop
        End Get
        Set(value As Double)
            _AAmCTop = value
        End Set
    End Property

    Public Property AAmCTopMult As Double
        Get
            Return _AAmCTopMult
        End Get
        Set(value As Double)
            _AAmCTopMult = value
        End Set
    End Property

    Public Property AAmCBottom As Double
        Get
            Return _AAmCBottom
        End Get
        Set(value As Double)
            _AAmCBottom = value
        End Set
    End Property

    Public Property AAlCTop As Double
        Get
            Return _AAlCTop
        End Get
        Set(value As Double)
            _AAlCTop = value
        End Set
    End Property

    Public Property AAlCTopMult As Double
        Get
            Return _AAlCTopMult
        End Get
        Set(value As Double)
            _AAlCTopMult = value
        End Set
    End Property

    Public Property AAlCBottom As Double
        Get
            Return _AAlCBottom
        End Get
        Set(value As Double)
            _AAlCBottom = value
        End Set
    End Property

    Public Property CAmsCPi As Double
        Get
            Return _CAmsCPi
        End Get
        Set(value As Double)
            _CAmsCPi = value
        End Set
    End Property

    Public Property CAmsCPs As Double
        Get
            Return _CAmsCPs
        End Get
        Set(value As Double)
            _CAmsCPs = value
        End Set
    End Property

    Public Property CAlsCPi As Double
        Get
            Return _CAlsCPi
        End Get
        Set(value As Double)
            _CAlsCPi = value
        End Set
    End Property

    Public Property CAlsCPs As Double
        Get
            Return _CAlsCPs
        End Get
        Set(value As Double)
            _CAlsCPs = value
        End Set
    End Property

    Public Property CAmCapCPi As Double
        Get
            Return _CAmCapCPi
        End Get
        Set(value As Double)
            _CAmCapCPi = value
        End Set
    End Property

    Public Property CAmCapCPs As Double
        Get
            Return _CAmCapCPs
        End Get
        Set(value As Double)
            _CAmCapCPs = value
        End Set
    End Property

    Public Property CAlCapCPi As Double
        Get
            Return _CAlCapCPi
        End Get
        Set(value As Double)
            _CAlCapCPi = value
        End Set
    End Property

    Public Property CAlCapCPs As Double
        Get
            Return _CAlCapCPs
        End Get
        Set(value As Double)
            _CAlCapCPs = value
        End Set
    End Property

    Public Property SAm As Double
        Get
            Return _SAm
        End Get
        Set(value As Double)
            _SAm = value
        End Set
    End Property

    Public Property SAmMult As Double
        Get
            Return _SAmMult
        End Get
        Set(value As Double)
            _SAmMult = value
        End Set
    End Property

    Public Property SAl As Double
        Get
            Return _SAl
        End Get
        Set(value As Double)
            _SAl = value
        End Set
    End Property

    Public Property SAlMult As Double
        Get
            Return _SAlMult
        End Get
        Set(value As Double)
            _SAlMult = value
        End Set
    End Property

    Public Property CACapHeight As Double
        Get
            Return _CACapHeight
        End Get
        Set(value As Double)
            _CACapHeight = value
        End Set
    End Property

    Public Property CACapHeightMult As Double
        Get
            Return _CACapHeightMult
        End Get
        Set(value As Double)
            _CACapHeightMult = value
        End Set
    End Property

    ''' <summary>
    ''' TmCSTheta, TmCSR and TmCSRadius are independent numbers. The fillet curves are not rebuilt
    ''' when they change.
    ''' </summary>
    Public Property TmCSTheta As Double
        Get
            Return _TmCSTheta
        End Get
        Set(value As Double)
            _TmCSTheta = value
        End Set
    End Property

    Public Property TmCSThetaMult As Double
        Get
            Return _TmCSThetaMult
        End Get
        Set(value As Double)
            _TmCSThetaMult = value
        End Set
    End Property

    Public Property TmCSR As Double
        Get
            Return _TmCSR
        End Get
        Set(value As Double)
            _TmCSR = value
        End Set
    End Property

    Public Property TmCSRMult As Double
        Get
            Return _TmCSRMult
        End Get
        Set(value As Double)
            _TmCSRMult = value
        End Set
    End Property

    Public Property TmCSsLineAngle As Double
        Get
            Return _TmCSsLineAngle
        End Get
        Set(value As Double)
            _TmCSsLineAngle = value
        End Set
    End Property

    Public Property TmCSRadius As Double
        Get
            Return _TmCSRadius
        End Get
        Set(value As Double)
            _TmCSRadius = value
        End Set
    End Property

    Public Property TmCSRadiusMult As Double
        Get
            Return _TmCSRadiusMult
        End Get
        Set(value As Double)
            _TmCSRadiusMult = value
        End Set
    End Property

    ''' <summary>
    ''' TmCSExitAngle and TlCSExitAngle each have a Mult, but this class has no TaCSExitAngle
    ''' property.
    ''' </summary>
    Public Property TmCSExitAngle As Double
        Get
            Return _TmCSExitAngle
        End Get
        Set(value As Double)
            _TmCSExitAngle = value
        End Set
    End Property

    Public Property TmCSExitAngleMult As Double
        Get
            Return _TmCSExitAngleMult
        End Get
        Set(value As Double)
            _TmCSExitAngleMult = value
        End Set
    End Property

    Public Property STm As Double
        Get
            Return _STm
        End Get
        Set(value As Double)
            _STm = value
        End Set
    End Property

    Public Property STmMult As Double
        Get
            Return _STmMult
        End Get
        Set(value As Double)
            _STmMult = value
        End Set
    End Property

    Public Property TlCSTheta As Double
        Get
            Return _TlCSTheta
        End Get
        Set(value As Double)
            _TlCSTheta = value
        End Set
    End Property

    Public Property TlCSThetaMult As Double
        Get
            Return _TlCSThetaMult
        End Get
        Set(value As Double)
            _TlCSThetaMult = value
        End Set
    End Property

    Public Property TlCSR As Double
        Get
            Return _TlCSR
        End Get
        Set(value As Double)
            _TlCSR = value
        End Set
    End Property

    Public Property TlCSRMult As Double
        Get
            Return _TlCSRMult
        End Get
        Set(value As Double)
            _TlCSRMult = value
        End Set
    End Property

    Public Property TlCSsLineAngle As Double
        Get
            Return _TlCSsLineAngle
        End Get
        Set(value As Double)
            _TlCSsLineAngle = value
        End Set
    End Property

    Public Property TlCSRadius As Double
        Get
            Return _TlCSRadius
        End Get
        Set(value As Double)
            _TlCSRadius = value
        End Set
    End Property

    Public Property TlCSRadiusMult As Double
        Get
            Return _TlCSRadiusMult
        End Get
        Set(value As Double)
            _TlCSRadiusMult = value
        End Set
    End Property

    Public Property TlCSExitAngle As Double
        Get
            Return _TlCSExitAngle
        End Get
        Set(value As Double)
            _TlCSExitAngle = value
        End Set
    End Property

    Public Property TlCSExitAngleMult As Double
        Get
            Return _TlCSExitAngleMult
        End Get
        Set(value As Double)
            _TlCSExitAngleMult = value
        End Set
    End Property

    Public Property STl As Double
        Get
            Return _STl
        End Get
        Set(value As Double)
            _STl = value
        End Set
    End Property

    Public Property STlMult As Double
        Get
            Return _STlMult
        End Get
        Set(value As Double)
            _STlMult = value
        End Set
    End Property

    Public Property TaCSTheta As Double
        Get
            Return _TaCSTheta
        End Get
        Set(value As Double)
            _TaCSTheta = value
        End Set
    End Property

    Public Property TaCSThetaMult As Double
        Get
            Return _TaCSThetaMult
        End Get
        Set(value As Double)
            _TaCSThetaMult = value
        End Set
    End Property

    Public Property TaCSR As Double
        Get
            Return _TaCSR
        End Get
        Set(value As Double)
            _TaCSR = value
        End Set
    End Property

    Public Property TaCSRMult As Double
        Get
            Return _TaCSRMult
        End Get
        Set(value As Double)
            _TaCSRMult = value
        End Set
    End Property

    ''' <summary>
    ''' TaCSsLineAngle has a Mult partner, while the Tm and Tl line angles do not.
    ''' </summary>
    Public Property TaCSsLineAngle As Double
        Get
            Return _TaCSsLineAngle
        End Get
        Set(value As Double)
            _TaCSsLineAngle = value
        End Set
    End Property

    Public Property TaCSsLineAngleMult As Double
        Get
            Return _TaCSsLineAngleMult
        End Get
        Set(value As Double)
            _TaCSsLineAngleMult = value
        End Set
    End Property

    Public Property TaCSRadius As Double
        Get
            Return _TaCSRadius
        End Get
        Set(value As Double)
            _TaCSRadius = value
        End Set
    End Property

    Public Property TaCSRadiusMult As Double
        Get
            Return _TaCSRadiusMult
        End Get
        Set(value As Double)
            _TaCSRadiusMult = value
        End Set
    End Property

    Public Property STa As Double
        Get
            Return _STa
        End Get
        Set(value As Double)
            _STa = value
        End Set
    End Property

    Public Property STaMult As Double
        Get
            Return _STaMult
        End Get
        Set(value As Double)
            _STaMult = value
        End Set
    End Property

    Public Property TCSFmsCPi As Double
        Get
            Return _TCSFmsCPi
        End Get
        Set(value As Double)
            _TCSFmsCPi = value
        End Set
    End Property

    Public Property TCSFmsCPs As Double
        Get
            Return _TCSFmsCPs
        End Get
        Set(value As Double)
            _TCSFmsCPs = value
        End Set
    End Property

    Public Property TCSFlsCPi As Double
        Get
            Return _TCSFlsCPi
        End Get
        Set(value As Double)
            _TCSFlsCPi = value
        End Set
    End Property

    Public Property TCSFlsCPs As Double
        Get
            Return _TCSFlsCPs
        End Get
        Set(value As Double)
            _TCSFlsCPs = value
        End Set
    End Property

    ''' <summary>
    ''' ATCSFmStart and ATCSFlstart differ in letter case of their endings. Case-insensitive names
    ''' make either spelling reach the same member.
    ''' </summary>
    Public Property ATCSFmStart As Double
        Get
            Return _ATCSFmStart
        End Get
        Set(value As Double)
            _ATCSFmStart = value
        End Set
    End Property

    ''' <summary>
    ''' The lowercase "s" in ATCSFlstart only matters to lookups by string, such as reflection with
    ''' default binding. Visual Basic code can write ATCSFlStart and bind here.
    ''' </summary>
    Public Property ATCSFlstart As Double
        Get
            Return _ATCSFlstart
        End Get
        Set(value As Double)
            _ATCSFlstart = value
        End Set
    End Property

    ''' <summary>
    ''' SMm and SMl are plain base values, and each has its own Mult property after it.
    ''' </summary>
    Public Property SMm As Double
        Get
            Return _SMm
        End Get
        Set(value As Double)
            _SMm = value
        End Set
    End Property

    Public Property SMmMult As Double
        Get
            Return _SMmMult
        End Get
        Set(value As Double)
            _SMmMult = value
        End Set
    End Property

    Public Property SMl As Double
        Get
            Return _SMl
        End Get
        Set(value As Double)
            _SMl = value
        End Set
    End Property

    Public Property SMlMult As Double
        Get
            Return _SMlMult
        End Get
        Set(value As Double)
            _SMlMult = value
        End Set
    End Property

    Public Property MmCSTheta As Double
        Get
            Return _MmCSTheta
        End Get
        Set(value As Double)
            _MmCSTheta = value
        End Set
    End Property

    Public Property MmCSThetaMult As Double
        Get
            Return _MmCSThetaMult
        End Get
        Set(value As Double)
            _MmCSThetaMult = value
        End Set
    End Property

    Public Property MmCSR As Double
        Get
            Return _MmCSR
        End Get
        Set(value As Double)
            _MmCSR = value
        End Set
    End Property

    Public Property MmCSRMult As Double
        Get
            Return _MmCSRMult
        End Get
        Set(value As Double)
            _MmCSRMult = value
        End Set
    End Property

    ''' <summary>
    ''' The start and end angles are stored separately from Theta and R, with no range check.
    ''' </summary>
    Public Property MmCSstartAngle As Double
        Get
            Return _MmCSstartAngle
        End Get
        Set(value As Double)
            _MmCSstartAngle = value
        End Set
    End Property

    Public Property MmCSendAngle As Double
        Get
            Return _MmCSendAngle
        End Get
        Set(value As Double)
            _MmCSendAngle = value
        End Set
    End Property

    Public Property MlCSTheta As Double
        Get
            Return _MlCSTheta
        End Get
        Set(value As Double)
            _MlCSTheta = value
        End Set
    End Property

    Public Property MlCSThetaMult As Double
        Get
            Return _MlCSThetaMult
        End Get
        Set(value As Double)
            _MlCSThetaMult = value
        End Set
    End Property

    Public Property MlCSR As Double
        Get
            Return _MlCSR
        End Get
        Set(value As Double)
            _MlCSR = value
        End Set
    End Property

    Public Property MlCSRMult As Double
        Get
            Return _MlCSRMult
        End Get
        Set(value As Double)
            _MlCSRMult = value
        End Set
    End Property

    ''' <summary>
    ''' MlCSstartAngle and MlCSendAngle can be set in either order, and the start can be larger than
    ''' the end, such as 90 and 30. Both are stored as given.
    ''' </summary>
    Public Property MlCSstartAngle As Double
        Get
            Return _MlCSstartAngle
        End Get
        Set(value As Double)
            _MlCSstartAngle = value
        End Set
    End Property

    Public Property MlCSendAngle As Double
        Get
            Return _MlCSendAngle
        End Get
        Set(value As Double)
            _MlCSendAngle = value
        End Set
    End Property

    ''' <summary>
    ''' The C1 properties expose each value as a separate Double, so a caller that sets one pair
    ''' must write both its CPp and its CPa property.
    ''' </summary>
    Public Property C1CmpCPp As Double
        Get
            Return _C1CmpCPp
        End Get
        Set(value As Double)
            _C1CmpCPp = value
        End Set
    End Property

    Public Property C1CmpCPa As Double
        Get
            Return _C1CmpCPa
        End Get
        Set(value As Double)
            _C1CmpCPa = value
        End Set
    End Property

    Public Property C1ClpCPp As Double
        Get
            Return _C1ClpCPp
        End Get
        Set(value As Double)
            _C1ClpCPp = value
        End Set
    End Property

    Public Property C1ClpCPa As Double
        Get
            Return _C1ClpCPa
        End Get
        Set(value As Double)
            _C1ClpCPa = value
        End Set
    End Property

    Public Property C1CmaCPp As Double
        Get
            Return _C1CmaCPp
        End Get
        Set(value As Double)
            _C1CmaCPp = value
        End Set
    End Property

    Public Property C1CmaCPa As Double
        Get
            Return _C1CmaCPa
        End Get
        Set(value As Double)
            _C1CmaCPa = value
        End Set
    End Property

    Public Property C1ClaCPp As Double
        Get
            Return _C1ClaCPp
        End Get
        Set(value As Double)
            _C1ClaCPp = value
        End Set
    End Property

    Public Property C1ClaCPa As Double
        Get
            Return _C1ClaCPa
        End Get
        Set(value As Double)
            _C1ClaCPa = value
        End Set
    End Property

    ''' <summary>
    ''' The anterior z and y angles are plain Doubles without Mult partners.
    ''' </summary>
    Public Property A1CAnteriorMedialz As Double
        Get
            Return _A1CAnteriorMedialz
        End Get
        Set(value As Double)
            _A1CAnteriorMedialz = value
        End Set
    End Property

    Public Property A1CAnteriorMedialy As Double
        Get
            Return _A1CAnteriorMedialy
        End Get
        Set(value As Double)
            _A1CAnteriorMedialy = value
        End Set
    End Property

    Public Property A1CAnteriorLateralz As Double
        Get
            Return _A1CAnteriorLateralz
        End Get
        Set(value As Double)
            _A1CAnteriorLateralz = value
        End Set
    End Property

    Public Property A1CAnteriorLateraly As Double
        Get
            Return _A1CAnteriorLateraly
        End Get
        Set(value As Double)
            _A1CAnteriorLateraly = value
        End Set
    End Property

    ''' <summary>
    ''' Each pointed toe angle and its Mult value are independent. The Yaw and Pitch angles have no
    ''' Mult.
    ''' </summary>
    Public Property CLTWPointedToeMedialExitAngle As Double
        Get
            Return _CLTWPointedToeMedialExitAngle
        End Get
        Set(value As Double)
            _CLTWPointedToeMedialExitAngle = value
        End Set
    End Property

    Public Property CLTWPointedToeMedialExitAngleMult As Double
        Get
            Return _CLTWPointedToeMedialExitAngleMult
        End Get
        Set(value As Double)
            _CLTWPointedToeMedialExitAngleMult = value
        End Set
    End Property

    Public Property CLTWPointedToeLateralExitAngle As Double
        Get
            Return _CLTWPointedToeLateralExitAngle
        End Get
        Set(value As Double)
            _CLTWPointedToeLateralExitAngle = value
        End Set
    End Property

    Public Property CLTWPointedToeLateralExitAngleMult As Double
        Get
            Return _CLTWPointedToeLateralExitAngleMult
        End Get
        Set(value As Double)
            _CLTWPointedToeLateralExitAngleMult = value
        End Set
    End Property

    Public Property CLTWPointedToeArcPlaneTiltAngleMedial As Double
        Get
            Return _CLTWPointedToeArcPlaneTiltAngleMedial
        End Get
        Set(value As Double)
            _CLTWPointedToeArcPlaneTiltAngleMedial = value
        End Set
    End Property

    Public Property CLTWPointedToeArcPlaneTiltAngleMedialMult As Double
        Get
            Return _CLTWPointedToeArcPlaneTiltAngleMedialMult
        End Get
        Set(value As Double)
            _CLTWPointedToeArcPlaneTiltAngleMedialMult = value
        End Set
    End Property

    Public Property CLTWPointedToeArcPlaneTiltAngleLateral As Double
        Get
            Return _CLTWPointedToeArcPlaneTiltAngleLateral
        End Get
        Set(value As Double)
            _CLTWPointedToeArcPlaneTiltAngleLateral = value
        End Set
    End Property

    Public Property CLTWPointedToeArcPlaneTiltAngleLateralMult As Double
        Get
            Return _CLTWPointedToeArcPlaneTiltAngleLateralMult
        End Get
        Set(value As Double)
            _CLTWPointedToeArcPlaneTiltAngleLateralMult = value
        End Set
    End Property

    ''' <summary>
    ''' The four start yaw and pitch properties have no Mult partners and are not tied to the exit
    ''' or tilt angles above.
    ''' </summary>
    Public Property CLTWPointedToeLateralStartYawAngle As Double
        Get
            Return _CLTWPointedToeLateralStartYawAngle
        End Get
        Set(value As Double)
            _CLTWPointedToeLateralStartYawAngle = value
        End Set
    End Property

    Public Property CLTWPointedToeLateralStartPitchAngle As Double
        Get
            Return _CLTWPointedToeLateralStartPitchAngle
        End Get
        Set(value As Double)
            _CLTWPointedToeLateralStartPitchAngle = value
        End Set
    End Property

    Public Property CLTWPointedToeMedialStartYawAngle As Double
        Get
            Return _CLTWPointedToeMedialStartYawAngle
        End Get
        Set(value As Double)
            _CLTWPointedToeMedialStartYawAngle = value
        End Set
    End Property

    Public Property CLTWPointedToeMedialStartPitchAngle As Double
        Get
            Return _CLTWPointedToeMedialStartPitchAngle
        End Get
        Set(value As Double)
            _CLTWPointedToeMedialStartPitchAngle = value
        End Set
    End Property

    ''' <summary>
    ''' The Round2 tilt properties are separate from the PointedToe tilt properties, so setting one
    ''' set does not change the other.
    ''' </summary>
    Public Property CLTWRound2ToeArcPlaneTiltAngleMedial As Double
        Get
            Return _CLTWRound2ToeArcPlaneTiltAngleMedial
        End Get
        Set(value As Double)
            _CLTWRound2ToeArcPlaneTiltAngleMedial = value
        End Set
    End Property

    Public Property CLTWRound2ToeArcPlaneTiltAngleMedialMult As Double
        Get
            Return _CLTWRound2ToeArcPlaneTiltAngleMedialMult
        End Get
        Set(value As Double)
            _CLTWRound2ToeArcPlaneTiltAngleMedialMult = value
        End Set
    End Property

    Public Property CLTWRound2ToeArcPlaneTiltAngleLateral As Double
        Get
            Return _CLTWRound2ToeArcPlaneTiltAngleLateral
        End Get
        Set(value As Double)
            _CLTWRound2ToeArcPlaneTiltAngleLateral = value
        End Set
    End Property

    Public Property CLTWRound2ToeArcPlaneTiltAngleLateralMult As Double
        Get
            Return _CLTWRound2ToeArcPlaneTiltAngleLateralMult
        End Get
        Set(value As Double)
            _CLTWRound2ToeArcPlaneTiltAngleLateralMult = value
        End Set
    End Property
#End Region

#End Region

#Region "New NurbsCurve for Foot"
    ''' <summary>
    ''' These curve fields hold references, so unlike the Double fields they start as Nothing. Each
    ''' FootCurve property returns Nothing until it is assigned, so a caller must check for Nothing
    ''' before using the curve.
    ''' </summary>
    Private _FootCurveCLbxy As NurbsCurve
    ''' <summary>
    ''' The setter keeps the reference it receives, and the getter returns that same object, not a
    ''' duplicate. Editing the curve's points or knots through the caller's variable or through the
    ''' returned object changes what this Last holds. Two Lasts given the same curve share one
    ''' object.
    ''' The FootCurve and InsertCurve sets are independent references. Replacing a FootCurve does
    ''' not change the InsertCurve of the same name.
    ''' </summary>
    Public Property FootCurveCLbxy As NurbsCurve
        Get
            ' Reading this property twice returns the same object both times, so comparing the two
            ' results with Is gives True.
            Return _FootCurveCLbxy
        End Get
        Set(value As NurbsCurve)
            ' Nothing is accepted and stored, which clears the curve. A non-null curve is stored
            ' without any validity check.
            _FootCurveCLbxy = value
        End Set
    End Property

    ''' <summary>
    ''' Each curve field has a property that only returns or replaces the reference. Replacing a
    ''' curve does not dispose the old one, which stays alive while any other reference to it
    ''' remains.
    ''' </summary>
    Private _FootCurveProfile As NurbsCurve
    Public Property FootCurveProfile As NurbsCurve
        Get
            Return _FootCurveProfile
        End Get
        Set(value As NurbsCurve)
            _FootCurveProfile = value
        End Set
    End Property

    ''' <summary>
    ''' Curves are not copied in either direction. A caller that needs to change a curve without
    ''' affecting this Last has to duplicate it first.
    ''' </summary>
    Private _FootCurveC1C As NurbsCurve
    Public Property FootCurveC1C As NurbsCurve
        Get
            Return _FootCurveC1C
        End Get
        Set(value As NurbsCurve)
            _FootCurveC1C = value
        End Set
    End Property

    ''' <summary>
    ''' Nothing in this class rebuilds a curve when a Double changes, so a stored curve can hold
    ''' shape data that no longer matches the numbers above.
    ''' </summary>
    Private _FootCurveCLt As NurbsCurve
    Public Property FootCurveCLt As NurbsCurve
        Get
            Return _FootCurveCLt
        End Get
        Set(value As NurbsCurve)
            _FootCurveCLt = value
        End Set
    End Property

    ''' <summary>
    ''' FootCurveCIG, FootCurveCWG and FootCurveCW2G are three separate references. The same
    ''' NurbsCurve can be assigned to more than one of them, and an edit made through one property
    ''' then shows through the others.
    ''' </summary>
    Private _FootCurveCIG As NurbsCurve
    Public Property FootCurveCIG As NurbsCurve
        Get
            Return _FootCurveCIG
        End Get
        Set(value As NurbsCurve)
            _FootCurveCIG = value
        End Set
    End Property

    Private _FootCurveCWG As NurbsCurve
    Public Property FootCurveCWG As NurbsCurve
        Get
            Return _FootCurveCWG
        End Get
        Set(value As NurbsCurve)
            _FootCurveCWG = value
        End Set
    End Property

    Private _FootCurveCW2G As NurbsCurve
    Public Property FootCurveCW2G As NurbsCurve
        Get
            Return _FootCurveCW2G
        End Get
        Set(value As NurbsCurve)
            _FootCurveCW2G = value
        End Set
    End Property

    Private _FootCurveCHG As NurbsCurve
    Public Property FootCurveCHG As NurbsCurve
        Get
            Return _FootCurveCHG
        End Get
        Set(value As NurbsCurve)
            _FootCurveCHG = value
        End Set
    End Property

    ''' <summary>
    ''' FootCurveCA1G and FootCurveCA2G match the A1 and A2 Double blocks in name only, and
    ''' assigning one does not touch the other.
    ''' </summary>
    Private _FootCurveCA1G As NurbsCurve
    Public Property FootCurveCA1G As NurbsCurve
        Get
            Return _FootCurveCA1G
        End Get
        Set(value As NurbsCurve)
            _FootCurveCA1G = value
        End Set
    End Property

    Private _FootCurveCA2G As NurbsCurve
    Public Property FootCurveCA2G As NurbsCurve
        Get
            Return _FootCurveCA2G
        End Get
        Set(value As NurbsCurve)
            _FootCurveCA2G = value
        End Set
    End Property

    Private _FootCurveCBG As NurbsCurve
    Public Property FootCurveCBG As NurbsCurve
        Get
            Return _FootCurveCBG
        End Get
        Set(value As NurbsCurve)
            _FootCurveCBG = value
        End Set
    End Property

    Private _FootCurveCH As NurbsCurve
    ''' <summary>
    ''' FootCurveCH and FootCurveCA each hold their own reference, and each is Nothing until
    ''' assigned.
    ''' </summary>
    Public Property FootCurveCH As NurbsCurve
        Get
            Return _FootCurveCH
        End Get
        Set(value As NurbsCurve)
            _FootCurveCH = value
        End Set
    End Property

    Private _FootCurveCA As NurbsCurve
    Public Property FootCurveCA As NurbsCurve
        Get
            Return _FootCurveCA
        End Get
        Set(value As NurbsCurve)
            _FootCurveCA = value
        End Set
    End Property

    ''' <summary>
    ''' The TmCS, TlCS, MmCS and MlCS curve properties sit beside the matching Double groups but
    ''' read none of their values.
    ''' </summary>
    Private _FootCurveTmCS As NurbsCurve
    Public Property FootCurveTmCS As NurbsCurve
        Get
            Return _FootCurveTmCS
        End Get
        Set(value As NurbsCurve)
            _FootCurveTmCS = value
        End Set
    End Property

    Private _FootCurveTlCS As NurbsCurve
    Public Property FootCurveTlCS As NurbsCurve
        Get
            Return _FootCurveTlCS
        End Get
        Set(value As NurbsCurve)
            _FootCurveTlCS = value
        End Set
    End Property

    Private _FootCurveMmCS As NurbsCurve
    Public Property FootCurveMmCS As NurbsCurve
        Get
            Return _FootCurveMmCS
        End Get
        Set(value As NurbsCurve)
            _FootCurveMmCS = value
        End Set
    End Property

    Private _FootCurveMlCS As NurbsCurve
    Public Property FootCurveMlCS As NurbsCurve
        Get
            Return _FootCurveMlCS
        End Get
        Set(value As NurbsCurve)
            _FootCurveMlCS = value
        End Set
    End Property

    ''' <summary>
    ''' FootCurveTCSF has no link to TCSFmsCPi or the other TCSF Doubles, and each is set on its
    ''' own.
    ''' </summary>
    Private _FootCurveTCSF As NurbsCurve
    Public Property FootCurveTCSF As NurbsCurve
        Get
            Return _FootCurveTCSF
        End Get
        Set(value As NurbsCurve)
            _FootCurveTCSF = value
        End Set
    End Property

    Private _FootCurveCASt As NurbsCurve
    Public Property FootCurveCASt As NurbsCurve
        Get
            Return _FootCurveCASt
        End Get
        Set(value As NurbsCurve)
            _FootCurveCASt = value
        End Set
    End Property

    Private _FootCurveCLTWl As NurbsCurve
    Public Property FootCurveCLTWl As NurbsCurve
        Get
            Return _FootCurveCLTWl
        End Get
        Set(value As NurbsCurve)
            _FootCurveCLTWl = value
        End Set
    End Property

    Private _FootCurveCLTWm As NurbsCurve
    Public Property FootCurveCLTWm As NurbsCurve
        Get
            Return _FootCurveCLTWm
        End Get
        Set(value As NurbsCurve)
            _FootCurveCLTWm = value
        End Set
    End Property

#End Region

End Class
