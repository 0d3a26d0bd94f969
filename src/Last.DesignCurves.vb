' Holds the curves, measurements and related values of a Last as read-write properties, each a
' plain getter and setter over its own private field. Nothing here computes, validates or raises a
' change event: a value read back is exactly the value last assigned, and no setter touches any
' other field, so a change to one member never reaches another. NurbsCurve, Curve and
' LinearDimension values are kept by reference, so the caller and this object share the same
' instance. Point3d, Arc, Guid and Double values are copied on every get and set. Keeping related
' fields consistent is up to the caller that assigns them.
Imports Rhino.Geometry

Partial Public Class Last

#Region "CurveSymbols"

    ''' <summary>
    ''' The declaration has no initializer, so this field reads as Nothing until a curve is
    ''' assigned; any member access on the result before then throws NullReferenceException, so
    ''' readers should test for Nothing first.
    ''' </summary>
    Private _HeelMedialInner As NurbsCurve
    ''' <summary>
    ''' The getter returns the stored instance itself, not a duplicate, so calling an in-place
    ''' method such as Transform on the result changes the curve held here; take a copy with
    ''' DuplicateCurve and cast it back to NurbsCurve when the stored shape must stay.
    ''' </summary>
    Public Property HeelMedialInner() As NurbsCurve
        Get
            Return _HeelMedialInner
        End Get
        Set(ByVal value As NurbsCurve)
            _HeelMedialInner = value
        End Set
    End Property
    Private _HeelMedialShell As NurbsCurve
    ''' <summary>
    ''' Stored in its own field with no link to HeelMedialInner; replacing the inner curve leaves
    ''' this curve as it was, so a caller that updates one of the pair must assign the other as
    ''' well.
    ''' </summary>
    Public Property HeelMedialShell() As NurbsCurve
        Get
            Return _HeelMedialShell
        End Get
        Set(ByVal value As NurbsCurve)
            _HeelMedialShell = value
        End Set
    End Property
    Private _HeelLateral As NurbsCurve
    ''' <summary>
    ''' The setter accepts Nothing and any NurbsCurve as given; no check of IsValid, domain, degree
    ''' or orientation happens before the reference is stored.
    ''' </summary>
    Public Property HeelLateral() As NurbsCurve
        Get
            Return _HeelLateral
        End Get
        Set(ByVal value As NurbsCurve)
            _HeelLateral = value
        End Set
    End Property
    Private _CHpExtension As NurbsCurve
    ''' <summary>
    ''' Assigning stores the caller's reference, with no copy taken, so if the caller later edits
    ''' that same NurbsCurve object in place, the edit shows up through this property too.
    ''' </summary>
    Public Property CHpExtension() As NurbsCurve
        Get
            Return _CHpExtension
        End Get
        Set(ByVal value As NurbsCurve)
            _CHpExtension = value
        End Set
    End Property
    Private _CHmExtension As NurbsCurve
    ''' <summary>
    ''' CHmExtension and CHmExtended are separate fields; assigning one does not produce or refresh
    ''' the other, so both must be set by the caller when either changes.
    ''' </summary>
    Public Property CHmExtension() As NurbsCurve
        Get
            Return _CHmExtension
        End Get
        Set(ByVal value As NurbsCurve)
            _CHmExtension = value
        End Set
    End Property
    Private _CHmExtended As NurbsCurve
    Public Property CHmExtended() As NurbsCurve
        Get
            Return _CHmExtended
        End Get
        Set(ByVal value As NurbsCurve)
            _CHmExtended = value
        End Set
    End Property
    Private _CHmsExtended As NurbsCurve
    ''' <summary>
    ''' Kept apart from CHmExtended. If the same object is assigned to both, an in-place edit made
    ''' through one property is visible through the other, because both fields then point at one
    ''' instance.
    ''' </summary>
    Public Property CHmsExtended() As NurbsCurve
        Get
            Return _CHmsExtended
        End Get
        Set(ByVal value As NurbsCurve)
            _CHmsExtended = value
        End Set
    End Property
    Private _CHlExtension As NurbsCurve
    ''' <summary>
    ''' Matches CHmExtension in type and behaviour but uses its own field; the two share storage
    ''' only when one object is assigned to both.
    ''' </summary>
    Public Property CHlExtension() As NurbsCurve
        Get
            Return _CHlExtension
        End Get
        Set(ByVal value As NurbsCurve)
            _CHlExtension = value
        End Set
    End Property
    Private _CHlExtended As NurbsCurve
    ''' <summary>
    ''' Setting CHlExtension leaves this field unchanged; no setter here derives one curve from
    ''' another.
    ''' </summary>
    Public Property CHlExtended() As NurbsCurve
        Get
            Return _CHlExtended
        End Get
        Set(ByVal value As NurbsCurve)
            _CHlExtended = value
        End Set
    End Property
    Private _CHlsExtended As NurbsCurve
    ''' <summary>
    ''' Independent of CHlExtended and CHmsExtended; each can be Nothing while the others hold
    ''' curves.
    ''' </summary>
    Public Property CHlsExtended() As NurbsCurve
        Get
            Return _CHlsExtended
        End Get
        Set(ByVal value As NurbsCurve)
            _CHlsExtended = value
        End Set
    End Property
    ''' <summary>
    ''' CHJoined is a field of its own. Assigning CHmExtended, CHlExtended or any other CH curve
    ''' does not rebuild it, so it stays as last assigned until it is set again.
    ''' CHJoined is stored apart from the curves it joins. Replacing CHm or CHl does not rejoin it,
    ''' so it can describe the older parts until it is rebuilt.
    ''' </summary>
    Private _CHJoined As NurbsCurve
    Public Property CHJoined() As NurbsCurve
        Get
            Return _CHJoined
        End Get
        Set(ByVal value As NurbsCurve)
            _CHJoined = value
        End Set
    End Property
    Private _CHExtensionJoined As NurbsCurve
    ''' <summary>
    ''' A stored result rather than a computed one: reassigning CHpExtension, CHmExtension or
    ''' CHlExtension leaves this curve as last assigned until it is set again.
    ''' </summary>
    Public Property CHExtensionJoined() As NurbsCurve
        Get
            Return _CHExtensionJoined
        End Get
        Set(ByVal value As NurbsCurve)
            _CHExtensionJoined = value
        End Set
    End Property
    Private _HeelLateralInner As NurbsCurve
    ''' <summary>
    ''' HeelLateralInner, HeelLateralShell and HeelLateral are three separate fields with no rule
    ''' tying them together; any of them may be Nothing while the others are set.
    ''' </summary>
    Public Property HeelLateralInner() As NurbsCurve
        Get
            Return _HeelLateralInner
        End Get
        Set(ByVal value As NurbsCurve)
            _HeelLateralInner = value
        End Set
    End Property
    Private _HeelLateralShell As NurbsCurve
    Public Property HeelLateralShell() As NurbsCurve
        Get
            Return _HeelLateralShell
        End Get
        Set(ByVal value As NurbsCurve)
            _HeelLateralShell = value
        End Set
    End Property
    Private _ArchMedial As NurbsCurve
    ''' <summary>
    ''' ArchMedial, ArchMedialInner and ArchMedialShell are independent references; nothing here
    ''' keeps the inner and shell curves aligned with this one when it is replaced.
    ''' </summary>
    Public Property ArchMedial() As NurbsCurve
        Get
            Return _ArchMedial
        End Get
        Set(ByVal value As NurbsCurve)
            _ArchMedial = value
        End Set
    End Property
    Private _ArchMedialInner As NurbsCurve
    Public Property ArchMedialInner() As NurbsCurve
        Get
            Return _ArchMedialInner
        End Get
        Set(ByVal value As NurbsCurve)
            _ArchMedialInner = value
        End Set
    End Property
    Private _ArchMedialShell As NurbsCurve
    Public Property ArchMedialShell() As NurbsCurve
        Get
            Return _ArchMedialShell
        End Get
        Set(ByVal value As NurbsCurve)
            _ArchMedialShell = value
        End Set
    End Property
    Private _ArchLateral As NurbsCurve
    ''' <summary>
    ''' Mirrors ArchMedial in shape of storage only; the lateral and medial arch fields never update
    ''' each other.
    ''' </summary>
    Public Property ArchLateral() As NurbsCurve
        Get
            Return _ArchLateral
        End Get
        Set(ByVal value As NurbsCurve)
            _ArchLateral = value
        End Set
    End Property
    Private _ArchLateralInner As NurbsCurve
    Public Property ArchLateralInner() As NurbsCurve
        Get
            Return _ArchLateralInner
        End Get
        Set(ByVal value As NurbsCurve)
            _ArchLateralInner = value
        End Set
    End Property
    Private _ArchLateralShell As NurbsCurve
    Public Property ArchLateralShell() As NurbsCurve
        Get
            Return _ArchLateralShell
        End Get
        Set(ByVal value As NurbsCurve)
            _ArchLateralShell = value
        End Set
    End Property
    Private _CAmExtension As NurbsCurve
    ''' <summary>
    ''' CAmExtension, CAmExtended and CAmsExtended each hold their own reference, and none is
    ''' recomputed when another is assigned, the same pattern as the CH extension fields.
    ''' </summary>
    Public Property CAmExtension() As NurbsCurve
        Get
            Return _CAmExtension
        End Get
        Set(ByVal value As NurbsCurve)
            _CAmExtension = value
        End Set
    End Property
    Private _CAmExtended As NurbsCurve
    Public Property CAmExtended() As NurbsCurve
        Get
            Return _CAmExtended
        End Get
        Set(ByVal value As NurbsCurve)
            _CAmExtended = value
        End Set
    End Property
    Private _CAmsExtended As NurbsCurve
    Public Property CAmsExtended() As NurbsCurve
        Get
            Return _CAmsExtended
        End Get
        Set(ByVal value As NurbsCurve)
            _CAmsExtended = value
        End Set
    End Property
    Private _CAlExtension As NurbsCurve
    ''' <summary>
    ''' A separate slot from CAmExtension; assigning one side leaves the other side as it was.
    ''' </summary>
    Public Property CAlExtension() As NurbsCurve
        Get
            Return _CAlExtension
        End Get
        Set(ByVal value As NurbsCurve)
            _CAlExtension = value
        End Set
    End Property
    Private _CAlExtended As NurbsCurve
    Public Property CAlExtended() As NurbsCurve
        Get
            Return _CAlExtended
        End Get
        Set(ByVal value As NurbsCurve)
            _CAlExtended = value
        End Set
    End Property
    Private _CAlsExtended As NurbsCurve
    Public Property CAlsExtended() As NurbsCurve
        Get
            Return _CAlsExtended
        End Get
        Set(ByVal value As NurbsCurve)
            _CAlsExtended = value
        End Set
    End Property
    Private _CAJoined As NurbsCurve
    ''' <summary>
    ''' Holds whatever curve was last assigned; it is not rebuilt from CAmExtended or CAlExtended,
    ''' so after either is replaced this curve can still show the earlier pieces until it is
    ''' reassigned.
    ''' </summary>
    Public Property CAJoined() As NurbsCurve
        Get
            Return _CAJoined
        End Get
        Set(ByVal value As NurbsCurve)
            _CAJoined = value
        End Set
    End Property
    Private _CAExtensionJoined As NurbsCurve
    ''' <summary>
    ''' Like CAJoined, this is plain storage; changing any CA extension curve does not refresh it.
    ''' </summary>
    Public Property CAExtensionJoined() As NurbsCurve
        Get
            Return _CAExtensionJoined
        End Get
        Set(ByVal value As NurbsCurve)
            _CAExtensionJoined = value
        End Set
    End Property

#End Region

#Region "Design"

#Region "BallRollGuide"

    Private _BallGirth2 As NurbsCurve
    ''' <summary>
    ''' BallGirth2 and BallGirthAlternate are separate fields; setting one leaves the other
    ''' unchanged, so code choosing between them has to read the one it needs by name.
    ''' </summary>
    Public Property BallGirth2() As NurbsCurve
        Get
            Return _BallGirth2
        End Get
        Set(ByVal value As NurbsCurve)
            _BallGirth2 = value
        End Set
    End Property
    Private _BallGirthAlternate As NurbsCurve
    Public Property BallGirthAlternate() As NurbsCurve
        Get
            Return _BallGirthAlternate
        End Get
        Set(ByVal value As NurbsCurve)
            _BallGirthAlternate = value
        End Set
    End Property
    Private _BallGirthPosteriorMedial As NurbsCurve
    ''' <summary>
    ''' BallGirthPosteriorMedial, BallGirthPosteriorLateral and BallGirthPosterior are stored
    ''' independently; the posterior curve is not assembled from the two sides here, so the three
    ''' can disagree after any one is replaced.
    ''' </summary>
    Public Property BallGirthPosteriorMedial() As NurbsCurve
        Get
            Return _BallGirthPosteriorMedial
        End Get
        Set(ByVal value As NurbsCurve)
            _BallGirthPosteriorMedial = value
        End Set
    End Property
    Private _BallGirthPosteriorLateral As NurbsCurve
    Public Property BallGirthPosteriorLateral() As NurbsCurve
        Get
            Return _BallGirthPosteriorLateral
        End Get
        Set(ByVal value As NurbsCurve)
            _BallGirthPosteriorLateral = value
        End Set
    End Property
    Private _BallGirthDistalMedialInner As NurbsCurve
    ''' <summary>
    ''' The distal medial inner and shell curves sit in separate fields; replacing the inner curve
    ''' does not move or rebuild the shell curve.
    ''' </summary>
    Public Property BallGirthDistalMedialInner() As NurbsCurve
        Get
            Return _BallGirthDistalMedialInner
        End Get
        Set(ByVal value As NurbsCurve)
            _BallGirthDistalMedialInner = value
        End Set
    End Property
    Private _BallGirthDistalMedialShell As NurbsCurve
    Public Property BallGirthDistalMedialShell() As NurbsCurve
        Get
            Return _BallGirthDistalMedialShell
        End Get
        Set(ByVal value As NurbsCurve)
            _BallGirthDistalMedialShell = value
        End Set
    End Property
    Private _BallGirthDistalLateralInner As NurbsCurve
    ''' <summary>
    ''' Same storage rules as the medial distal pair, with no shared field between medial and
    ''' lateral sides.
    ''' </summary>
    Public Property BallGirthDistalLateralInner() As NurbsCurve
        Get
            Return _BallGirthDistalLateralInner
        End Get
        Set(ByVal value As NurbsCurve)
            _BallGirthDistalLateralInner = value
        End Set
    End Property
    Private _BallGirthDistalLateralShell As NurbsCurve
    Public Property BallGirthDistalLateralShell() As NurbsCurve
        Get
            Return _BallGirthDistalLateralShell
        End Get
        Set(ByVal value As NurbsCurve)
            _BallGirthDistalLateralShell = value
        End Set
    End Property
    Private _BallGirthPosterior As NurbsCurve
    ''' <summary>
    ''' Reads Nothing until assigned, even when both side curves are already set.
    ''' </summary>
    Public Property BallGirthPosterior() As NurbsCurve
        Get
            Return _BallGirthPosterior
        End Get
        Set(ByVal value As NurbsCurve)
            _BallGirthPosterior = value
        End Set
    End Property
    'Keep track of anterior ball roll 'bulge'. 
    Private _BallRollBulge As Double
    ''' <summary>
    ''' A plain Double with no range check: negative values, zero and NaN are all stored as given.
    ''' Before it is set it holds 0.0, so a bulge that was never measured and one measured at 0.0
    ''' cannot be told apart. Writing this value does not update DCBallRollBulge, and changing that
    ''' dimension does not change this number.
    ''' BallRollBulge is a number, and DCBallRollBulge with its curves is separate geometry.
    ''' Changing the number does not move the dimension or its helper curves.
    ''' </summary>
    Public Property BallRollBulge() As Double
        Get
            Return _BallRollBulge
        End Get
        Set(ByVal value As Double)
            _BallRollBulge = value
        End Set
    End Property
    ' Make a measure of the anterior ball roll depth of the last a dimension.
    Private _DCBallRollBulge As LinearDimension
    ''' <summary>
    ''' LinearDimension is a class, so the getter hands back the stored annotation itself; changing
    ''' its points or text on the returned object changes the value held here without calling the
    ''' setter.
    ''' </summary>
    Public Property DCBallRollBulge() As LinearDimension
        Get
            Return _DCBallRollBulge
        End Get
        Set(ByVal value As LinearDimension)
            _DCBallRollBulge = value
        End Set
    End Property
    Private _DCBallRollBulgeID As Guid
    ''' <summary>
    ''' The Guid is stored apart from DCBallRollBulge: assigning a new dimension does not change
    ''' this ID, and assigning an ID does not change the dimension, so the pair match only if the
    ''' caller sets both together.
    ''' </summary>
    Public Property DCBallRollBulgeID() As Guid
        Get
            Return _DCBallRollBulgeID
        End Get
        Set(ByVal value As Guid)
            _DCBallRollBulgeID = value
        End Set
    End Property
    Private _DCBallRollBulge1 As Curve
    ''' <summary>
    ''' Typed as Curve rather than NurbsCurve, so any Curve subclass, such as a LineCurve, can be
    ''' stored here without conversion; reading it back gives that same object, and code that needs
    ''' NurbsCurve members must convert it, for example with ToNurbsCurve.
    ''' </summary>
    Public Property DCBallRollBulge1() As Curve
        Get
            Return _DCBallRollBulge1
        End Get
        Set(ByVal value As Curve)
            _DCBallRollBulge1 = value
        End Set
    End Property
    Private _DCBallRollBulge2 As Curve
    ''' <summary>
    ''' Holds its own reference, separate from DCBallRollBulge1; the two helper curves can be set or
    ''' cleared one at a time.
    ''' </summary>
    Public Property DCBallRollBulge2() As Curve
        Get
            Return _DCBallRollBulge2
        End Get
        Set(ByVal value As Curve)
            _DCBallRollBulge2 = value
        End Set
    End Property
    Private _DCBallRollBulge1ID As Guid
    ''' <summary>
    ''' Each helper curve has its own ID field; replacing DCBallRollBulge1 leaves DCBallRollBulge1ID
    ''' holding its previous value until it is assigned too.
    ''' </summary>
    Public Property DCBallRollBulge1ID() As Guid
        Get
            Return _DCBallRollBulge1ID
        End Get
        Set(ByVal value As Guid)
            _DCBallRollBulge1ID = value
        End Set
    End Property
    Private _DCBallRollBulge2ID As Guid
    ''' <summary>
    ''' Tied to DCBallRollBulge2 by name only; no setter copies an ID from the curve or the curve
    ''' from the ID.
    ''' </summary>
    Public Property DCBallRollBulge2ID() As Guid
        Get
            Return _DCBallRollBulge2ID
        End Get
        Set(ByVal value As Guid)
            _DCBallRollBulge2ID = value
        End Set
    End Property
    'Keep track of lateral ball roll 'bulge'. 
    Private _BallRollBulgeLat As Double
    ''' <summary>
    ''' This value is separate from BallRollBulge, and setting one never changes the other. It
    ''' follows the same rules: no range check, and 0.0 until it is assigned.
    ''' The lateral bulge set mirrors the medial set in shape but shares no storage with it. Setting
    ''' one side does not set the other.
    ''' </summary>
    Public Property BallRollBulgeLat() As Double
        Get
            Return _BallRollBulgeLat
        End Get
        Set(ByVal value As Double)
            _BallRollBulgeLat = value
        End Set
    End Property
    ' Make a measure of the lateral ball roll depth of the last.
    Private _DCBallRollBulgeLat As LinearDimension
    ''' <summary>
    ''' DCBallRollBulgeLat and DCBallRollBulge never share a field; each dimension can be replaced
    ''' or set to Nothing without touching the other, and edits made on the returned object land on
    ''' the stored instance.
    ''' </summary>
    Public Property DCBallRollBulgeLat() As LinearDimension
        Get
            Return _DCBallRollBulgeLat
        End Get
        Set(ByVal value As LinearDimension)
            _DCBallRollBulgeLat = value
        End Set
    End Property
    Private _DCBallRollBulgeLatID As Guid
    ''' <summary>
    ''' Like DCBallRollBulgeID, this value is stored on its own and is not refreshed when
    ''' DCBallRollBulgeLat is reassigned.
    ''' </summary>
    Public Property DCBallRollBulgeLatID() As Guid
        Get
            Return _DCBallRollBulgeLatID
        End Get
        Set(ByVal value As Guid)
            _DCBallRollBulgeLatID = value
        End Set
    End Property
    Private _DCBallRollBulgeLat1 As Curve
    ''' <summary>
    ''' Also typed as Curve, so it accepts any curve subclass; it is independent of DCBallRollBulge1
    ''' even though the two play the same role on different sides.
    ''' </summary>
    Public Property DCBallRollBulgeLat1() As Curve
        Get
            Return _DCBallRollBulgeLat1
        End Get
        Set(ByVal value As Curve)
            _DCBallRollBulgeLat1 = value
        End Set
    End Property
    Private _DCBallRollBulgeLat2 As Curve
    ''' <summary>
    ''' Separate from DCBallRollBulgeLat1 and from the non-Lat helper curves; setting one never
    ''' changes another.
    ''' </summary>
    Public Property DCBallRollBulgeLat2() As Curve
        Get
            Return _DCBallRollBulgeLat2
        End Get
        Set(ByVal value As Curve)
            _DCBallRollBulgeLat2 = value
        End Set
    End Property
    Private _DCBallRollBulgeLat1ID As Guid
    ''' <summary>
    ''' Stored apart from DCBallRollBulgeLat1, so the curve and this ID stay matched only when both
    ''' are assigned.
    ''' </summary>
    Public Property DCBallRollBulgeLat1ID() As Guid
        Get
            Return _DCBallRollBulgeLat1ID
        End Get
        Set(ByVal value As Guid)
            _DCBallRollBulgeLat1ID = value
        End Set
    End Property
    Private _DCBallRollBulgeLat2ID As Guid
    ''' <summary>
    ''' Holds the value last assigned; replacing DCBallRollBulgeLat2 does not update it.
    ''' </summary>
    Public Property DCBallRollBulgeLat2ID() As Guid
        Get
            Return _DCBallRollBulgeLat2ID
        End Get
        Set(ByVal value As Guid)
            _DCBallRollBulgeLat2ID = value
        End Set
    End Property

#End Region

#Region "HeelGuide"
    Private _LateralHeelGuide As NurbsCurve
    ''' <summary>
    ''' LateralHeelGuide and LateralHeelGuideAlternate are two independent slots; assigning the
    ''' alternate does not replace this curve, and readers must pick one explicitly.
    ''' </summary>
    Public Property LateralHeelGuide() As NurbsCurve
        Get
            Return _LateralHeelGuide
        End Get
        Set(ByVal value As NurbsCurve)
            _LateralHeelGuide = value
        End Set
    End Property
    Private _LateralHeelGuideAlternate As NurbsCurve
    Public Property LateralHeelGuideAlternate() As NurbsCurve
        Get
            Return _LateralHeelGuideAlternate
        End Get
        Set(ByVal value As NurbsCurve)
            _LateralHeelGuideAlternate = value
        End Set
    End Property

    Private _SideHeelGuide As NurbsCurve
    ''' <summary>
    ''' SideHeelGuide and its alternate follow the same rule as the lateral pair: separate fields,
    ''' no copying between them.
    ''' </summary>
    Public Property SideHeelGuide() As NurbsCurve
        Get
            Return _SideHeelGuide
        End Get
        Set(ByVal value As NurbsCurve)
            _SideHeelGuide = value
        End Set
    End Property
    Private _SideHeelGuideAlternate As NurbsCurve
    Public Property SideHeelGuideAlternate() As NurbsCurve
        Get
            Return _SideHeelGuideAlternate
        End Get
        Set(ByVal value As NurbsCurve)
            _SideHeelGuideAlternate = value
        End Set
    End Property

    Private _ArchGuide As NurbsCurve
    ''' <summary>
    ''' ArchGuide and ArchGuideAlternate are stored apart from each other and from CArchG and
    ''' CArchGAlt; none of these four updates another.
    ''' </summary>
    Public Property ArchGuide() As NurbsCurve
        Get
            Return _ArchGuide
        End Get
        Set(ByVal value As NurbsCurve)
            _ArchGuide = value
        End Set
    End Property
    Private _ArchGuideAlternate As NurbsCurve
    Public Property ArchGuideAlternate() As NurbsCurve
        Get
            Return _ArchGuideAlternate
        End Get
        Set(ByVal value As NurbsCurve)
            _ArchGuideAlternate = value
        End Set
    End Property

#End Region

#Region "Counter Gage"

    Private _InstepGuide As NurbsCurve
    ''' <summary>
    ''' InstepGuide and InstepGuideAlternate are independent; setting one to Nothing leaves the
    ''' other intact.
    ''' </summary>
    Public Property InstepGuide() As NurbsCurve
        Get
            Return _InstepGuide
        End Get
        Set(ByVal value As NurbsCurve)
            _InstepGuide = value
        End Set
    End Property
    Private _InstepGuideAlternate As NurbsCurve
    Public Property InstepGuideAlternate() As NurbsCurve
        Get
            Return _InstepGuideAlternate
        End Get
        Set(ByVal value As NurbsCurve)
            _InstepGuideAlternate = value
        End Set
    End Property

    Private _InstepGuidePosterior As NurbsCurve
    ''' <summary>
    ''' InstepGuide is not split into this posterior piece and the distal pieces here, so replacing
    ''' InstepGuide leaves InstepGuidePosterior and the distal curves exactly as they were.
    ''' </summary>
    Public Property InstepGuidePosterior() As NurbsCurve
        Get
            Return _InstepGuidePosterior
        End Get
        Set(ByVal value As NurbsCurve)
            _InstepGuidePosterior = value
        End Set
    End Property
    Private _InstepGuideMedialDistalInner As NurbsCurve
    ''' <summary>
    ''' The medial distal inner, shell-inner and shell curves occupy three separate fields; each
    ''' must be assigned by the caller, and none is offset from another by this code.
    ''' </summary>
    Public Property InstepGuideMedialDistalInner() As NurbsCurve
        Get
            Return _InstepGuideMedialDistalInner
        End Get
        Set(ByVal value As NurbsCurve)
            _InstepGuideMedialDistalInner = value
        End Set
    End Property
    Private _InstepGuideMedialDistalShellInner As NurbsCurve
    ''' <summary>
    ''' Independent of both InstepGuideMedialDistalInner and InstepGuideMedialDistalShell; it can be
    ''' Nothing while either of them is set.
    ''' </summary>
    Public Property InstepGuideMedialDistalShellInner() As NurbsCurve
        Get
            Return _InstepGuideMedialDistalShellInner
        End Get
        Set(ByVal value As NurbsCurve)
            _InstepGuideMedialDistalShellInner = value
        End Set
    End Property
    Private _InstepGuideMedialDistalShell As NurbsCurve
    Public Property InstepGuideMedialDistalShell() As NurbsCurve
        Get
            Return _InstepGuideMedialDistalShell
        End Get
        Set(ByVal value As NurbsCurve)
            _InstepGuideMedialDistalShell = value
        End Set
    End Property

    ''' <summary>
    ''' Point3d is a structure, so the getter hands back a copy. Only assigning a whole new Point3d
    ''' moves the stored centre. Until it is set, the centre reads as (0,0,0) rather than
    ''' Point3d.Unset, so a centre at the origin and one that was never set look the same. The
    ''' centre is not tied to InstepGuideMedialDistalShell: moving that curve leaves this point
    ''' where it was.
    ''' CIGmdssArcCenter is a Point3d structure, so an unset value reads as the origin rather than
    ''' Nothing. Assigning to one coordinate through the property does not compile; copy the point,
    ''' change it, then assign it back.
    ''' </summary>
    Private _CIGmdssArcCenter As Point3d
    Public Property CIGmdssArcCenter() As Point3d
        Get
            Return _CIGmdssArcCenter
        End Get
        Set(ByVal value As Point3d)
            _CIGmdssArcCenter = value
        End Set
    End Property

    Private _CIGldi As NurbsCurve
    ''' <summary>
    ''' Plain NurbsCurve storage with no validation; the getter returns the stored instance, so
    ''' in-place edits on the result reach this field.
    ''' </summary>
    Public Property CIGldi() As NurbsCurve
        Get
            Return _CIGldi
        End Get
        Set(ByVal value As NurbsCurve)
            _CIGldi = value
        End Set
    End Property
    Private _InstepGuideLateralDistalShell As NurbsCurve
    ''' <summary>
    ''' The lateral distal shell curve is separate from CIGldssArcCenter; moving this curve does not
    ''' move that centre.
    ''' </summary>
    Public Property InstepGuideLateralDistalShell() As NurbsCurve
        Get
            Return _InstepGuideLateralDistalShell
        End Get
        Set(ByVal value As NurbsCurve)
            _InstepGuideLateralDistalShell = value
        End Set
    End Property
    Private _CIGldssArcCenter As Point3d
    ''' <summary>
    ''' A Point3d held by value: the setter copies the argument in and the getter copies it out. To
    ''' shift it, read it into a local, add a Vector3d and assign the sum back; for example (10,0,5)
    ''' plus (0,2,0) gives (10,2,5), which only takes effect once assigned through the setter.
    ''' </summary>
    Public Property CIGldssArcCenter() As Point3d
        Get
            Return _CIGldssArcCenter
        End Get
        Set(ByVal value As Point3d)
            _CIGldssArcCenter = value
        End Set
    End Property

    Private _CIGldsi As NurbsCurve
    ''' <summary>
    ''' Stored separately from CIGldi and InstepGuideLateralDistalShell; no setter here derives it
    ''' from either.
    ''' </summary>
    Public Property CIGldsi() As NurbsCurve
        Get
            Return _CIGldsi
        End Get
        Set(ByVal value As NurbsCurve)
            _CIGldsi = value
        End Set
    End Property

#End Region

#Region "Wedge Gage"

    Private _WaistGuide As NurbsCurve
    ''' <summary>
    ''' WaistGuide and WaistGuideAlternate are independent fields; assigning one leaves the other as
    ''' it was.
    ''' </summary>
    Public Property WaistGuide() As NurbsCurve
        Get
            Return _WaistGuide
        End Get
        Set(ByVal value As NurbsCurve)
            _WaistGuide = value
        End Set
    End Property
    Private _WaistGuideAlternate As NurbsCurve
    Public Property WaistGuideAlternate() As NurbsCurve
        Get
            Return _WaistGuideAlternate
        End Get
        Set(ByVal value As NurbsCurve)
            _WaistGuideAlternate = value
        End Set
    End Property

    Private _WaistGuidePosterior As NurbsCurve
    ''' <summary>
    ''' WaistGuide is not divided into this curve and the distal pieces by any code here, so
    ''' replacing WaistGuide does not refresh WaistGuidePosterior.
    ''' </summary>
    Public Property WaistGuidePosterior() As NurbsCurve
        Get
            Return _WaistGuidePosterior
        End Get
        Set(ByVal value As NurbsCurve)
            _WaistGuidePosterior = value
        End Set
    End Property
    Private _WaistGuideMedialDistalInner As NurbsCurve
    ''' <summary>
    ''' The medial distal inner and shell curves are stored apart; replacing the shell curve does
    ''' not change the inner one or the shell-inner one.
    ''' </summary>
    Public Property WaistGuideMedialDistalInner() As NurbsCurve
        Get
            Return _WaistGuideMedialDistalInner
        End Get
        Set(ByVal value As NurbsCurve)
            _WaistGuideMedialDistalInner = value
        End Set
    End Property
    Private _WaistGuideMedialDistalShell As NurbsCurve
    Public Property WaistGuideMedialDistalShell() As NurbsCurve
        Get
            Return _WaistGuideMedialDistalShell
        End Get
        Set(ByVal value As NurbsCurve)
            _WaistGuideMedialDistalShell = value
        End Set
    End Property

    ''' <summary>
    ''' A copied Point3d that reads as (0,0,0) until set. Replacing WaistGuideMedialDistalShell
    ''' leaves this centre unchanged.
    ''' Geometry.Point3d is the same type as Point3d. The structure copy rule applies, so changes to
    ''' a component must be written back through the setter.
    ''' </summary>
    Private _CWGmdssArcCenter As Point3d
    Public Property CWGmdssArcCenter() As Point3d
        Get
            Return _CWGmdssArcCenter
        End Get
        Set(ByVal value As Point3d)
            _CWGmdssArcCenter = value
        End Set
    End Property

    Private _WaistGuideMedialDistalShellInner As NurbsCurve
    ''' <summary>
    ''' Declared after CWGmdssArcCenter but unrelated to it in storage; assigning this curve does
    ''' not move that centre.
    ''' </summary>
    Public Property WaistGuideMedialDistalShellInner() As NurbsCurve
        Get
            Return _WaistGuideMedialDistalShellInner
        End Get
        Set(ByVal value As NurbsCurve)
            _WaistGuideMedialDistalShellInner = value
        End Set
    End Property
    Private _WaistGuideLateralDistalInner As NurbsCurve
    ''' <summary>
    ''' The lateral distal fields mirror the medial ones, each in its own slot with no shared state.
    ''' </summary>
    Public Property WaistGuideLateralDistalInner() As NurbsCurve
        Get
            Return _WaistGuideLateralDistalInner
        End Get
        Set(ByVal value As NurbsCurve)
            _WaistGuideLateralDistalInner = value
        End Set
    End Property
    Private _WaistGuideLateralDistalShell As NurbsCurve
    Public Property WaistGuideLateralDistalShell() As NurbsCurve
        Get
            Return _WaistGuideLateralDistalShell
        End Get
        Set(ByVal value As NurbsCurve)
            _WaistGuideLateralDistalShell = value
        End Set
    End Property

    Private _CWGldssArcCenter As Point3d
    ''' <summary>
    ''' A value copy like the other arc centres; changing a component on a local copy has no effect
    ''' until the whole Point3d is assigned back, and a fresh field holds (0,0,0).
    ''' </summary>
    Public Property CWGldssArcCenter() As Point3d
        Get
            Return _CWGldssArcCenter
        End Get
        Set(ByVal value As Point3d)
            _CWGldssArcCenter = value
        End Set
    End Property

    Private _WaistGuideLateralDistalShellInner As NurbsCurve
    ''' <summary>
    ''' Stored independently of WaistGuideLateralDistalShell and CWGldssArcCenter; each of the three
    ''' can change without the others following.
    ''' </summary>
    Public Property WaistGuideLateralDistalShellInner() As NurbsCurve
        Get
            Return _WaistGuideLateralDistalShellInner
        End Get
        Set(ByVal value As NurbsCurve)
            _WaistGuideLateralDistalShellInner = value
        End Set
    End Property

#End Region

#Region "Forward Wedge Gage"

    Private _SecondWaistGuide As NurbsCurve
    ''' <summary>
    ''' SecondWaistGuide has no alternate field, unlike WaistGuide; it is stored apart from
    ''' WaistGuide and neither updates the other.
    ''' </summary>
    Public Property SecondWaistGuide() As NurbsCurve
        Get
            Return _SecondWaistGuide
        End Get
        Set(ByVal value As NurbsCurve)
            _SecondWaistGuide = value
        End Set
    End Property
    Private _SecondWaistGuidePosterior As NurbsCurve
    ''' <summary>
    ''' Kept separately from SecondWaistGuide; replacing the full guide leaves this posterior curve
    ''' unchanged.
    ''' </summary>
    Public Property SecondWaistGuidePosterior() As NurbsCurve
        Get
            Return _SecondWaistGuidePosterior
        End Get
        Set(ByVal value As NurbsCurve)
            _SecondWaistGuidePosterior = value
        End Set
    End Property
    Private _SecondWaistGuideMedialDistalInner As NurbsCurve
    Public Property SecondWaistGuideMedialDistalInner() As NurbsCurve
        Get
            Return _SecondWaistGuideMedialDistalInner
        End Get
        Set(ByVal value As NurbsCurve)
            _SecondWaistGuideMedialDistalInner = value
        End Set
    End Property
    Private _SecondWaistGuideMedialDistalShell As NurbsCurve
    Public Property SecondWaistGuideMedialDistalShell() As NurbsCurve
        Get
            Return _SecondWaistGuideMedialDistalShell
        End Get
        Set(ByVal value As NurbsCurve)
            _SecondWaistGuideMedialDistalShell = value
        End Set
    End Property

    Private _CW2GmdssArcCenter As Point3d
    ''' <summary>
    ''' A Point3d copied on get and set; it reads as (0,0,0) until assigned and is not moved when
    ''' SecondWaistGuideMedialDistalShell is replaced.
    ''' </summary>
    Public Property CW2GmdssArcCenter() As Point3d
        Get
            Return _CW2GmdssArcCenter
        End Get
        Set(ByVal value As Point3d)
            _CW2GmdssArcCenter = value
        End Set
    End Property

    Private _SecondWaistGuideMedialDistalShellInner As NurbsCurve
    Public Property SecondWaistGuideMedialDistalShellInner() As NurbsCurve
        Get
            Return _SecondWaistGuideMedialDistalShellInner
        End Get
        Set(ByVal value As NurbsCurve)
            _SecondWaistGuideMedialDistalShellInner = value
        End Set
    End Property

    Private _CW2Gldi As NurbsCurve
    ''' <summary>
    ''' Plain NurbsCurve reference with no checks; in-place edits on the returned object change the
    ''' stored curve.
    ''' </summary>
    Public Property CW2Gldi() As NurbsCurve
        Get
            Return _CW2Gldi
        End Get
        Set(ByVal value As NurbsCurve)
            _CW2Gldi = value
        End Set
    End Property
    Private _SecondWaistGuideLateralDistalShell As NurbsCurve
    Public Property SecondWaistGuideLateralDistalShell() As NurbsCurve
        Get
            Return _SecondWaistGuideLateralDistalShell
        End Get
        Set(ByVal value As NurbsCurve)
            _SecondWaistGuideLateralDistalShell = value
        End Set
    End Property

    Private _CW2GldssArcCenter As Point3d
    ''' <summary>
    ''' Like CW2GmdssArcCenter, a value copy; edit a local copy and assign it back, since the
    ''' property never exposes the stored structure itself.
    ''' </summary>
    Public Property CW2GldssArcCenter() As Point3d
        Get
            Return _CW2GldssArcCenter
        End Get
        Set(ByVal value As Point3d)
            _CW2GldssArcCenter = value
        End Set
    End Property

    Private _CW2Gldsi As NurbsCurve
    ''' <summary>
    ''' Independent of CW2Gldi and SecondWaistGuideLateralDistalShell; no setter here rebuilds it.
    ''' </summary>
    Public Property CW2Gldsi() As NurbsCurve
        Get
            Return _CW2Gldsi
        End Get
        Set(ByVal value As NurbsCurve)
            _CW2Gldsi = value
        End Set
    End Property

#End Region

#Region "Heel Gage"

    Private _HeelGuide As NurbsCurve
    ''' <summary>
    ''' HeelGuide has no alternate field; it is stored apart from HeelGuideMedial, HeelGuideLateral
    ''' and the posterior and distal pieces.
    ''' </summary>
    Public Property HeelGuide() As NurbsCurve
        Get
            Return _HeelGuide
        End Get
        Set(ByVal value As NurbsCurve)
            _HeelGuide = value
        End Set
    End Property
    Private _CHGSculpted As NurbsCurve
    ''' <summary>
    ''' Separate from HeelGuide: assigning HeelGuide does not regenerate this curve, and assigning
    ''' this one does not alter HeelGuide.
    ''' </summary>
    Public Property CHGSculpted() As NurbsCurve
        Get
            Return _CHGSculpted
        End Get
        Set(ByVal value As NurbsCurve)
            _CHGSculpted = value
        End Set
    End Property

    Private _HeelGuidePosterior As NurbsCurve
    ''' <summary>
    ''' Stays as last assigned when HeelGuide is replaced; the caller must refresh it explicitly.
    ''' </summary>
    Public Property HeelGuidePosterior() As NurbsCurve
        Get
            Return _HeelGuidePosterior
        End Get
        Set(ByVal value As NurbsCurve)
            _HeelGuidePosterior = value
        End Set
    End Property
    Private _HeelGuideMedialDistalInner As NurbsCurve
    Public Property HeelGuideMedialDistalInner() As NurbsCurve
        Get
            Return _HeelGuideMedialDistalInner
        End Get
        Set(ByVal value As NurbsCurve)
            _HeelGuideMedialDistalInner = value
        End Set
    End Property
    Private _HeelGuideMedialDistalShell As NurbsCurve
    ''' <summary>
    ''' Heel guide distal curves follow the same layout as the instep and waist sets, but this set
    ''' has no arc centre field.
    ''' </summary>
    Public Property HeelGuideMedialDistalShell() As NurbsCurve
        Get
            Return _HeelGuideMedialDistalShell
        End Get
        Set(ByVal value As NurbsCurve)
            _HeelGuideMedialDistalShell = value
        End Set
    End Property
    Private _HeelGuideMedialDistalShellInner As NurbsCurve
    Public Property HeelGuideMedialDistalShellInner() As NurbsCurve
        Get
            Return _HeelGuideMedialDistalShellInner
        End Get
        Set(ByVal value As NurbsCurve)
            _HeelGuideMedialDistalShellInner = value
        End Set
    End Property
    Private _CHGldi As NurbsCurve
    ''' <summary>
    ''' Plain NurbsCurve storage; it reads Nothing until assigned and accepts any NurbsCurve without
    ''' checks.
    ''' </summary>
    Public Property CHGldi() As NurbsCurve
        Get
            Return _CHGldi
        End Get
        Set(ByVal value As NurbsCurve)
            _CHGldi = value
        End Set
    End Property
    Private _HeelGuideLateralDistalShell As NurbsCurve
    Public Property HeelGuideLateralDistalShell() As NurbsCurve
        Get
            Return _HeelGuideLateralDistalShell
        End Get
        Set(ByVal value As NurbsCurve)
            _HeelGuideLateralDistalShell = value
        End Set
    End Property
    Private _CHGldsi As NurbsCurve
    Public Property CHGldsi() As NurbsCurve
        Get
            Return _CHGldsi
        End Get
        Set(ByVal value As NurbsCurve)
            _CHGldsi = value
        End Set
    End Property

#End Region

#Region "First Metatarsal (M1) Gage"

    Private _FirstArchGuide As NurbsCurve
    ''' <summary>
    ''' FirstArchGuide and its posterior and distal pieces are independent references; replacing the
    ''' guide does not re-cut the pieces.
    ''' </summary>
    Public Property FirstArchGuide() As NurbsCurve
        Get
            Return _FirstArchGuide
        End Get
        Set(ByVal value As NurbsCurve)
            _FirstArchGuide = value
        End Set
    End Property
    Private _FirstArchGuidePosterior As NurbsCurve
    Public Property FirstArchGuidePosterior() As NurbsCurve
        Get
            Return _FirstArchGuidePosterior
        End Get
        Set(ByVal value As NurbsCurve)
            _FirstArchGuidePosterior = value
        End Set
    End Property
    Private _FirstArchGuideMedialDistalInner As NurbsCurve
    Public Property FirstArchGuideMedialDistalInner() As NurbsCurve
        Get
            Return _FirstArchGuideMedialDistalInner
        End Get
        Set(ByVal value As NurbsCurve)
            _FirstArchGuideMedialDistalInner = value
        End Set
    End Property
    Private _FirstArchGuideMedialDistalShell As NurbsCurve
    Public Property FirstArchGuideMedialDistalShell() As NurbsCurve
        Get
            Return _FirstArchGuideMedialDistalShell
        End Get
        Set(ByVal value As NurbsCurve)
            _FirstArchGuideMedialDistalShell = value
        End Set
    End Property
    Private _FirstArchGuideMedialDistalShellInner As NurbsCurve
    Public Property FirstArchGuideMedialDistalShellInner() As NurbsCurve
        Get
            Return _FirstArchGuideMedialDistalShellInner
        End Get
        Set(ByVal value As NurbsCurve)
            _FirstArchGuideMedialDistalShellInner = value
        End Set
    End Property
    Private _CA1Gldi As NurbsCurve
    ''' <summary>
    ''' Stored apart from FirstArchGuideLateralDistalShell and CA1Gldsi; none of the three is
    ''' derived here.
    ''' </summary>
    Public Property CA1Gldi() As NurbsCurve
        Get
            Return _CA1Gldi
        End Get
        Set(ByVal value As NurbsCurve)
            _CA1Gldi = value
        End Set
    End Property
    Private _FirstArchGuideLateralDistalShell As NurbsCurve
    Public Property FirstArchGuideLateralDistalShell() As NurbsCurve
        Get
            Return _FirstArchGuideLateralDistalShell
        End Get
        Set(ByVal value As NurbsCurve)
            _FirstArchGuideLateralDistalShell = value
        End Set
    End Property
    Private _CA1Gldsi As NurbsCurve
    Public Property CA1Gldsi() As NurbsCurve
        Get
            Return _CA1Gldsi
        End Get
        Set(ByVal value As NurbsCurve)
            _CA1Gldsi = value
        End Set
    End Property

    Private _CA2GSculpted As NurbsCurve
    ''' <summary>
    ''' The #Region this property sits in is only an editor grouping; it has no effect on how the
    ''' property is stored or reached.
    ''' </summary>
    Public Property CA2GSculpted() As NurbsCurve
        Get
            Return _CA2GSculpted
        End Get
        Set(ByVal value As NurbsCurve)
            _CA2GSculpted = value
        End Set
    End Property

#End Region

#Region "Arch Gage"

    Private _CArchGAlt As NurbsCurve
    ''' <summary>
    ''' CArchGAlt and CArchG are two separate slots; setting CArchG leaves CArchGAlt unchanged, and
    ''' both are also independent of ArchGuide and ArchGuideAlternate.
    ''' </summary>
    Public Property CArchGAlt() As NurbsCurve
        Get
            Return _CArchGAlt
        End Get
        Set(ByVal value As NurbsCurve)
            _CArchGAlt = value
        End Set
    End Property
    Private _CArchG As NurbsCurve
    Public Property CArchG() As NurbsCurve
        Get
            Return _CArchG
        End Get
        Set(ByVal value As NurbsCurve)
            _CArchG = value
        End Set
    End Property

#End Region

#Region "Second Metatarsal (M2) Gage"

    Private _SecondArchGuide As NurbsCurve
    ''' <summary>
    ''' SecondArchGuide is stored apart from FirstArchGuide; the two arch guide sets share no field.
    ''' </summary>
    Public Property SecondArchGuide() As NurbsCurve
        Get
            Return _SecondArchGuide
        End Get
        Set(ByVal value As NurbsCurve)
            _SecondArchGuide = value
        End Set
    End Property
    Private _SecondArchGuidePosterior As NurbsCurve
    Public Property SecondArchGuidePosterior() As NurbsCurve
        Get
            Return _SecondArchGuidePosterior
        End Get
        Set(ByVal value As NurbsCurve)
            _SecondArchGuidePosterior = value
        End Set
    End Property
    Private _SecondArchGuideMedialDistalInner As NurbsCurve
    Public Property SecondArchGuideMedialDistalInner() As NurbsCurve
        Get
            Return _SecondArchGuideMedialDistalInner
        End Get
        Set(ByVal value As NurbsCurve)
            _SecondArchGuideMedialDistalInner = value
        End Set
    End Property
    Private _SecondArchGuideMedialDistalShell As NurbsCurve
    ''' <summary>
    ''' Replacing this shell curve leaves CA2GmdssArcCenter and
    ''' SecondArchGuideMedialDistalShellInner as they were.
    ''' </summary>
    Public Property SecondArchGuideMedialDistalShell() As NurbsCurve
        Get
            Return _SecondArchGuideMedialDistalShell
        End Get
        Set(ByVal value As NurbsCurve)
            _SecondArchGuideMedialDistalShell = value
        End Set
    End Property

    ''' <summary>
    ''' A copied Point3d that reads as (0,0,0) until set. Replacing SecondArchGuideMedialDistalShell
    ''' leaves this centre unchanged.
    ''' The arch 2 arc centers are Point3d structures that default to the origin. A center that was
    ''' never computed cannot be told apart from one that really sits at the origin.
    ''' </summary>
    Private _CA2GmdssArcCenter As Point3d
    Public Property CA2GmdssArcCenter() As Point3d
        Get
            Return _CA2GmdssArcCenter
        End Get
        Set(ByVal value As Point3d)
            _CA2GmdssArcCenter = value
        End Set
    End Property

    Private _SecondArchGuideMedialDistalShellInner As NurbsCurve
    Public Property SecondArchGuideMedialDistalShellInner() As NurbsCurve
        Get
            Return _SecondArchGuideMedialDistalShellInner
        End Get
        Set(ByVal value As NurbsCurve)
            _SecondArchGuideMedialDistalShellInner = value
        End Set
    End Property

    Private _CA2Gldi As NurbsCurve
    Public Property CA2Gldi() As NurbsCurve
        Get
            Return _CA2Gldi
        End Get
        Set(ByVal value As NurbsCurve)
            _CA2Gldi = value
        End Set
    End Property
    Private _SecondArchGuideLateralDistalShell As NurbsCurve
    Public Property SecondArchGuideLateralDistalShell() As NurbsCurve
        Get
            Return _SecondArchGuideLateralDistalShell
        End Get
        Set(ByVal value As NurbsCurve)
            _SecondArchGuideLateralDistalShell = value
        End Set
    End Property

    Private _CA2GldssArcCenter As Point3d
    ''' <summary>
    ''' A Point3d held by value; a fresh field reads (0,0,0), and components must be changed on a
    ''' local copy that is then assigned back in full.
    ''' </summary>
    Public Property CA2GldssArcCenter() As Point3d
        Get
            Return _CA2GldssArcCenter
        End Get
        Set(ByVal value As Point3d)
            _CA2GldssArcCenter = value
        End Set
    End Property

    Private _CA2Gldsi As NurbsCurve
    ''' <summary>
    ''' Independent of CA2Gldi and SecondArchGuideLateralDistalShell; assigning either leaves this
    ''' curve untouched.
    ''' </summary>
    Public Property CA2Gldsi() As NurbsCurve
        Get
            Return _CA2Gldsi
        End Get
        Set(ByVal value As NurbsCurve)
            _CA2Gldsi = value
        End Set
    End Property

#End Region

#End Region

#Region "Heel Contour"

    Private _FirstContour As NurbsCurve
    ''' <summary>
    ''' FirstContour and its Medial and Lateral parts are three independent fields; no code here
    ''' splits or joins them, so they match only when the caller assigns them together.
    ''' </summary>
    Public Property FirstContour() As NurbsCurve
        Get
            Return _FirstContour
        End Get
        Set(ByVal value As NurbsCurve)
            _FirstContour = value
        End Set
    End Property
    Private _LateralBallWidth As NurbsCurve
    ''' <summary>
    ''' LateralBallWidth is separate from CLBWMedial and CLBWLateral, and separate from
    ''' BallWidthMedial and BallWidthLateral; none of these is refreshed by another's setter.
    ''' </summary>
    Public Property LateralBallWidth() As NurbsCurve
        Get
            Return _LateralBallWidth
        End Get
        Set(ByVal value As NurbsCurve)
            _LateralBallWidth = value
        End Set
    End Property
    Private _CLBWMedial As NurbsCurve
    Public Property CLBWMedial() As NurbsCurve
        Get
            Return _CLBWMedial
        End Get
        Set(ByVal value As NurbsCurve)
            _CLBWMedial = value
        End Set
    End Property
    Private _CLBWLateral As NurbsCurve
    Public Property CLBWLateral() As NurbsCurve
        Get
            Return _CLBWLateral
        End Get
        Set(ByVal value As NurbsCurve)
            _CLBWLateral = value
        End Set
    End Property

    Private _LateralToeWidth As NurbsCurve
    ''' <summary>
    ''' LateralToeWidth and its Medial and Lateral parts are stored apart; replacing the whole curve
    ''' does not update the parts.
    ''' </summary>
    Public Property LateralToeWidth() As NurbsCurve
        Get
            Return _LateralToeWidth
        End Get
        Set(ByVal value As NurbsCurve)
            _LateralToeWidth = value
        End Set
    End Property

    Private _FirstContourMedial As NurbsCurve
    Public Property FirstContourMedial() As NurbsCurve
        Get
            Return _FirstContourMedial
        End Get
        Set(ByVal value As NurbsCurve)
            _FirstContourMedial = value
        End Set
    End Property

    Private _FirstContourLateral As NurbsCurve
    Public Property FirstContourLateral() As NurbsCurve
        Get
            Return _FirstContourLateral
        End Get
        Set(ByVal value As NurbsCurve)
            _FirstContourLateral = value
        End Set
    End Property

    Private _LateralToeWidthMedial As NurbsCurve
    Public Property LateralToeWidthMedial() As NurbsCurve
        Get
            Return _LateralToeWidthMedial
        End Get
        Set(ByVal value As NurbsCurve)
            _LateralToeWidthMedial = value
        End Set
    End Property

    Private _LateralToeWidthLateral As NurbsCurve
    Public Property LateralToeWidthLateral() As NurbsCurve
        Get
            Return _LateralToeWidthLateral
        End Get
        Set(ByVal value As NurbsCurve)
            _LateralToeWidthLateral = value
        End Set
    End Property

    Private _BallWidthMedial As NurbsCurve
    Public Property BallWidthMedial() As NurbsCurve
        Get
            Return _BallWidthMedial
        End Get
        Set(ByVal value As NurbsCurve)
            _BallWidthMedial = value
        End Set
    End Property

    Private _BallWidthLateral As NurbsCurve
    Public Property BallWidthLateral() As NurbsCurve
        Get
            Return _BallWidthLateral
        End Get
        Set(ByVal value As NurbsCurve)
            _BallWidthLateral = value
        End Set
    End Property

    Private _CLTWPointToeArcLateral As NurbsCurve
    ''' <summary>
    ''' The two point-toe arc curves are independent NurbsCurve slots, one per side, with no shared
    ''' state.
    ''' </summary>
    Public Property CLTWPointToeArcLateral() As NurbsCurve
        Get
            Return _CLTWPointToeArcLateral
        End Get
        Set(ByVal value As NurbsCurve)
            _CLTWPointToeArcLateral = value
        End Set
    End Property
    Private _CLTWPointToeArcMedial As NurbsCurve
    Public Property CLTWPointToeArcMedial() As NurbsCurve
        Get
            Return _CLTWPointToeArcMedial
        End Get
        Set(ByVal value As NurbsCurve)
            _CLTWPointToeArcMedial = value
        End Set
    End Property

    Private _CLBWMedialPosterior As NurbsCurve
    ''' <summary>
    ''' The posterior and anterior pieces are stored apart from CLBWMedial; replacing CLBWMedial
    ''' does not re-split it into these two.
    ''' </summary>
    Public Property CLBWMedialPosterior() As NurbsCurve
        Get
            Return _CLBWMedialPosterior
        End Get
        Set(ByVal value As NurbsCurve)
            _CLBWMedialPosterior = value
        End Set
    End Property

    Private _CLBWMedialAnterior As NurbsCurve
    Public Property CLBWMedialAnterior() As NurbsCurve
        Get
            Return _CLBWMedialAnterior
        End Get
        Set(ByVal value As NurbsCurve)
            _CLBWMedialAnterior = value
        End Set
    End Property

    Private _CLBWLateralPosterior As NurbsCurve
    ''' <summary>
    ''' Same layout as the medial pieces; lateral and medial pieces never share storage.
    ''' </summary>
    Public Property CLBWLateralPosterior() As NurbsCurve
        Get
            Return _CLBWLateralPosterior
        End Get
        Set(ByVal value As NurbsCurve)
            _CLBWLateralPosterior = value
        End Set
    End Property
    Private _CLBWLateralAnterior As NurbsCurve
    Public Property CLBWLateralAnterior() As NurbsCurve
        Get
            Return _CLBWLateralAnterior
        End Get
        Set(ByVal value As NurbsCurve)
            _CLBWLateralAnterior = value
        End Set
    End Property

    Private _SecondContour As NurbsCurve
    ''' <summary>
    ''' SecondContour, its Medial and Lateral parts and the four C2C pieces are all separate
    ''' references; any of them may be Nothing while the others are set.
    ''' </summary>
    Public Property SecondContour() As NurbsCurve
        Get
            Return _SecondContour
        End Get
        Set(ByVal value As NurbsCurve)
            _SecondContour = value
        End Set
    End Property
    Private _SecondContourMedial As NurbsCurve
    Public Property SecondContourMedial() As NurbsCurve
        Get
            Return _SecondContourMedial
        End Get
        Set(ByVal value As NurbsCurve)
            _SecondContourMedial = value
        End Set
    End Property
    Private _SecondContourLateral As NurbsCurve
    Public Property SecondContourLateral() As NurbsCurve
        Get
            Return _SecondContourLateral
        End Get
        Set(ByVal value As NurbsCurve)
            _SecondContourLateral = value
        End Set
    End Property

    Private _C2CMedialPosterior As NurbsCurve
    Public Property C2CMedialPosterior() As NurbsCurve
        Get
            Return _C2CMedialPosterior
        End Get
        Set(ByVal value As NurbsCurve)
            _C2CMedialPosterior = value
        End Set
    End Property
    Private _C2CMedialAnterior As NurbsCurve
    Public Property C2CMedialAnterior() As NurbsCurve
        Get
            Return _C2CMedialAnterior
        End Get
        Set(ByVal value As NurbsCurve)
            _C2CMedialAnterior = value
        End Set
    End Property
    Private _C2CLateralPosterior As NurbsCurve
    Public Property C2CLateralPosterior() As NurbsCurve
        Get
            Return _C2CLateralPosterior
        End Get
        Set(ByVal value As NurbsCurve)
            _C2CLateralPosterior = value
        End Set
    End Property
    Private _C2CLateralAnterior As NurbsCurve
    Public Property C2CLateralAnterior() As NurbsCurve
        Get
            Return _C2CLateralAnterior
        End Get
        Set(ByVal value As NurbsCurve)
            _C2CLateralAnterior = value
        End Set
    End Property

    Private _ThirdContour As NurbsCurve
    ''' <summary>
    ''' ThirdContour has the same layout as SecondContour, each piece in its own field with no link
    ''' between them.
    ''' </summary>
    Public Property ThirdContour() As NurbsCurve
        Get
            Return _ThirdContour
        End Get
        Set(ByVal value As NurbsCurve)
            _ThirdContour = value
        End Set
    End Property
    Private _ThirdContourMedial As NurbsCurve
    Public Property ThirdContourMedial() As NurbsCurve
        Get
            Return _ThirdContourMedial
        End Get
        Set(ByVal value As NurbsCurve)
            _ThirdContourMedial = value
        End Set
    End Property
    Private _ThirdContourLateral As NurbsCurve
    Public Property ThirdContourLateral() As NurbsCurve
        Get
            Return _ThirdContourLateral
        End Get
        Set(ByVal value As NurbsCurve)
            _ThirdContourLateral = value
        End Set
    End Property

    Private _C3CMedialPosterior As NurbsCurve
    Public Property C3CMedialPosterior() As NurbsCurve
        Get
            Return _C3CMedialPosterior
        End Get
        Set(ByVal value As NurbsCurve)
            _C3CMedialPosterior = value
        End Set
    End Property
    Private _C3CMedialAnterior As NurbsCurve
    Public Property C3CMedialAnterior() As NurbsCurve
        Get
            Return _C3CMedialAnterior
        End Get
        Set(ByVal value As NurbsCurve)
            _C3CMedialAnterior = value
        End Set
    End Property
    Private _C3CLateralPosterior As NurbsCurve
    Public Property C3CLateralPosterior() As NurbsCurve
        Get
            Return _C3CLateralPosterior
        End Get
        Set(ByVal value As NurbsCurve)
            _C3CLateralPosterior = value
        End Set
    End Property
    Private _C3CLateralAnterior As NurbsCurve
    Public Property C3CLateralAnterior() As NurbsCurve
        Get
            Return _C3CLateralAnterior
        End Get
        Set(ByVal value As NurbsCurve)
            _C3CLateralAnterior = value
        End Set
    End Property
    Private _FourthContour As NurbsCurve
    ''' <summary>
    ''' FourthContour has no Medial or Lateral part fields, unlike SecondContour and ThirdContour;
    ''' only the four posterior and anterior pieces follow it.
    ''' </summary>
    Public Property FourthContour() As NurbsCurve
        Get
            Return _FourthContour
        End Get
        Set(ByVal value As NurbsCurve)
            _FourthContour = value
        End Set
    End Property
    Private _C4CMedialPosterior As NurbsCurve
    Public Property C4CMedialPosterior() As NurbsCurve
        Get
            Return _C4CMedialPosterior
        End Get
        Set(ByVal value As NurbsCurve)
            _C4CMedialPosterior = value
        End Set
    End Property
    Private _C4CMedialAnterior As NurbsCurve
    Public Property C4CMedialAnterior() As NurbsCurve
        Get
            Return _C4CMedialAnterior
        End Get
        Set(ByVal value As NurbsCurve)
            _C4CMedialAnterior = value
        End Set
    End Property
    Private _C4CLateralPosterior As NurbsCurve
    Public Property C4CLateralPosterior() As NurbsCurve
        Get
            Return _C4CLateralPosterior
        End Get
        Set(ByVal value As NurbsCurve)
            _C4CLateralPosterior = value
        End Set
    End Property
    Private _C4CLateralAnterior As NurbsCurve
    Public Property C4CLateralAnterior() As NurbsCurve
        Get
            Return _C4CLateralAnterior
        End Get
        Set(ByVal value As NurbsCurve)
            _C4CLateralAnterior = value
        End Set
    End Property
    Private _FifthContour As NurbsCurve
    ''' <summary>
    ''' FifthContour follows the FourthContour layout: one whole curve plus four pieces, each
    ''' assigned on its own.
    ''' </summary>
    Public Property FifthContour() As NurbsCurve
        Get
            Return _FifthContour
        End Get
        Set(ByVal value As NurbsCurve)
            _FifthContour = value
        End Set
    End Property
    Private _C5CMedialPosterior As NurbsCurve
    Public Property C5CMedialPosterior() As NurbsCurve
        Get
            Return _C5CMedialPosterior
        End Get
        Set(ByVal value As NurbsCurve)
            _C5CMedialPosterior = value
        End Set
    End Property
    Private _C5CMedialAnterior As NurbsCurve
    Public Property C5CMedialAnterior() As NurbsCurve
        Get
            Return _C5CMedialAnterior
        End Get
        Set(ByVal value As NurbsCurve)
            _C5CMedialAnterior = value
        End Set
    End Property
    Private _C5CLateralPosterior As NurbsCurve
    Public Property C5CLateralPosterior() As NurbsCurve
        Get
            Return _C5CLateralPosterior
        End Get
        Set(ByVal value As NurbsCurve)
            _C5CLateralPosterior = value
        End Set
    End Property
    Private _C5CLateralAnterior As NurbsCurve
    Public Property C5CLateralAnterior() As NurbsCurve
        Get
            Return _C5CLateralAnterior
        End Get
        Set(ByVal value As NurbsCurve)
            _C5CLateralAnterior = value
        End Set
    End Property
#End Region

#Region "Toe Contour"

    Private _MedialMetatarsalSection As NurbsCurve
    ''' <summary>
    ''' The medial and lateral metatarsal sections are independent slots; neither is mirrored from
    ''' the other.
    ''' </summary>
    Public Property MedialMetatarsalSection() As NurbsCurve
        Get
            Return _MedialMetatarsalSection
        End Get
        Set(ByVal value As NurbsCurve)
            _MedialMetatarsalSection = value
        End Set
    End Property
    Private _LateralMetatarsalSection As NurbsCurve
    Public Property LateralMetatarsalSection() As NurbsCurve
        Get
            Return _LateralMetatarsalSection
        End Get
        Set(ByVal value As NurbsCurve)
            _LateralMetatarsalSection = value
        End Set
    End Property
    Private _MedialToeSection As NurbsCurve
    Public Property MedialToeSection() As NurbsCurve
        Get
            Return _MedialToeSection
        End Get
        Set(ByVal value As NurbsCurve)
            _MedialToeSection = value
        End Set
    End Property
    Private _LateralToeSection As NurbsCurve
    Public Property LateralToeSection() As NurbsCurve
        Get
            Return _LateralToeSection
        End Get
        Set(ByVal value As NurbsCurve)
            _LateralToeSection = value
        End Set
    End Property

    Private _ToeSectionFull As NurbsCurve
    ''' <summary>
    ''' ToeSectionFull and its Medial, Lateral and Back pieces are stored separately, so replacing
    ''' the full curve leaves the pieces as they were.
    ''' </summary>
    Public Property ToeSectionFull() As NurbsCurve
        Get
            Return _ToeSectionFull
        End Get
        Set(ByVal value As NurbsCurve)
            _ToeSectionFull = value
        End Set
    End Property
    Private _ToeSectionFullMedial As NurbsCurve
    Public Property ToeSectionFullMedial() As NurbsCurve
        Get
            Return _ToeSectionFullMedial
        End Get
        Set(ByVal value As NurbsCurve)
            _ToeSectionFullMedial = value
        End Set
    End Property
    Private _ToeSectionFullLateral As NurbsCurve
    Public Property ToeSectionFullLateral() As NurbsCurve
        Get
            Return _ToeSectionFullLateral
        End Get
        Set(ByVal value As NurbsCurve)
            _ToeSectionFullLateral = value
        End Set
    End Property
    Private _ToeSectionFullBack As NurbsCurve
    Public Property ToeSectionFullBack() As NurbsCurve
        Get
            Return _ToeSectionFullBack
        End Get
        Set(ByVal value As NurbsCurve)
            _ToeSectionFullBack = value
        End Set
    End Property
    Private _TalarSection As NurbsCurve
    ''' <summary>
    ''' TalarSection is separate from TalarSectionInner and TaCSFillet; none is rebuilt when another
    ''' is assigned.
    ''' </summary>
    Public Property TalarSection() As NurbsCurve
        Get
            Return _TalarSection
        End Get
        Set(ByVal value As NurbsCurve)
            _TalarSection = value
        End Set
    End Property
    Private _MedialMetatarsalSideCurve As NurbsCurve
    Public Property MedialMetatarsalSideCurve() As NurbsCurve
        Get
            Return _MedialMetatarsalSideCurve
        End Get
        Set(ByVal value As NurbsCurve)
            _MedialMetatarsalSideCurve = value
        End Set
    End Property
    Private _LateralMetatarsalSideCurve As NurbsCurve
    Public Property LateralMetatarsalSideCurve() As NurbsCurve
        Get
            Return _LateralMetatarsalSideCurve
        End Get
        Set(ByVal value As NurbsCurve)
            _LateralMetatarsalSideCurve = value
        End Set
    End Property
    Private _ToeSideCurveMedial As NurbsCurve
    Public Property ToeSideCurveMedial() As NurbsCurve
        Get
            Return _ToeSideCurveMedial
        End Get
        Set(ByVal value As NurbsCurve)
            _ToeSideCurveMedial = value
        End Set
    End Property
    Private _ToeSideCurveLateral As NurbsCurve
    Public Property ToeSideCurveLateral() As NurbsCurve
        Get
            Return _ToeSideCurveLateral
        End Get
        Set(ByVal value As NurbsCurve)
            _ToeSideCurveLateral = value
        End Set
    End Property

    Private _BallCurveMedial As NurbsCurve
    ''' <summary>
    ''' BallCurveMedial and BallCurveLateral are stored apart from BallGirthMedial and
    ''' BallGirthLateral; the names differ and so do the fields.
    ''' </summary>
    Public Property BallCurveMedial() As NurbsCurve
        Get
            Return _BallCurveMedial
        End Get
        Set(ByVal value As NurbsCurve)
            _BallCurveMedial = value
        End Set
    End Property
    Private _BallCurveLateral As NurbsCurve
    Public Property BallCurveLateral() As NurbsCurve
        Get
            Return _BallCurveLateral
        End Get
        Set(ByVal value As NurbsCurve)
            _BallCurveLateral = value
        End Set
    End Property

    Private _CHeelBlending As NurbsCurve
    ''' <summary>
    ''' A single NurbsCurve slot with no companion Arc field, unlike the toe fillet curves.
    ''' </summary>
    Public Property CHeelBlending() As NurbsCurve
        Get
            Return _CHeelBlending
        End Get
        Set(ByVal value As NurbsCurve)
            _CHeelBlending = value
        End Set
    End Property

    Private _ToeSectionFullMedialShell As NurbsCurve
    ''' <summary>
    ''' The medial and lateral full-section shell curves are independent of ToeSectionFullMedial and
    ''' ToeSectionFullLateral, and of the matching Inner fields.
    ''' </summary>
    Public Property ToeSectionFullMedialShell() As NurbsCurve
        Get
            Return _ToeSectionFullMedialShell
        End Get
        Set(ByVal value As NurbsCurve)
            _ToeSectionFullMedialShell = value
        End Set
    End Property
    Private _ToeSectionFullLateralShell As NurbsCurve
    Public Property ToeSectionFullLateralShell() As NurbsCurve
        Get
            Return _ToeSectionFullLateralShell
        End Get
        Set(ByVal value As NurbsCurve)
            _ToeSectionFullLateralShell = value
        End Set
    End Property

#End Region

#Region "Heel Ankle"

    Private _HeelPosteriorShell As NurbsCurve
    ''' <summary>
    ''' HeelPosteriorShell and HeelPosteriorInner are two separate references; assigning one does
    ''' not offset or update the other.
    ''' </summary>
    Public Property HeelPosteriorShell() As NurbsCurve
        Get
            Return _HeelPosteriorShell
        End Get
        Set(ByVal value As NurbsCurve)
            _HeelPosteriorShell = value
        End Set
    End Property
    Private _HeelPosteriorInner As NurbsCurve
    Public Property HeelPosteriorInner() As NurbsCurve
        Get
            Return _HeelPosteriorInner
        End Get
        Set(ByVal value As NurbsCurve)
            _HeelPosteriorInner = value
        End Set
    End Property
    Private _HeelMedialXY As NurbsCurve
    ''' <summary>
    ''' HeelMedialXY is a separate field from HeelMedialInner and HeelMedialShell; nothing here
    ''' projects or copies between them.
    ''' </summary>
    Public Property HeelMedialXY() As NurbsCurve
        Get
            Return _HeelMedialXY
        End Get
        Set(ByVal value As NurbsCurve)
            _HeelMedialXY = value
        End Set
    End Property
    Private _HeelLateralXY As NurbsCurve
    Public Property HeelLateralXY() As NurbsCurve
        Get
            Return _HeelLateralXY
        End Get
        Set(ByVal value As NurbsCurve)
            _HeelLateralXY = value
        End Set
    End Property
    Private _CAmpxy As NurbsCurve
    ''' <summary>
    ''' CAmpxy and CAmaxy are stored independently; each reads Nothing until assigned.
    ''' </summary>
    Public Property CAmpxy() As NurbsCurve
        Get
            Return _CAmpxy
        End Get
        Set(ByVal value As NurbsCurve)
            _CAmpxy = value
        End Set
    End Property
    Private _CAmaxy As NurbsCurve
    Public Property CAmaxy() As NurbsCurve
        Get
            Return _CAmaxy
        End Get
        Set(ByVal value As NurbsCurve)
            _CAmaxy = value
        End Set
    End Property
    Private _ArchLateralPosteriorXY As NurbsCurve
    ''' <summary>
    ''' ArchLateralPosteriorXY and ArchLateralPosterior are different fields; setting one leaves the
    ''' other untouched.
    ''' </summary>
    Public Property ArchLateralPosteriorXY() As NurbsCurve
        Get
            Return _ArchLateralPosteriorXY
        End Get
        Set(ByVal value As NurbsCurve)
            _ArchLateralPosteriorXY = value
        End Set
    End Property
    Private _CAlaxy As NurbsCurve
    Public Property CAlaxy() As NurbsCurve
        Get
            Return _CAlaxy
        End Get
        Set(ByVal value As NurbsCurve)
            _CAlaxy = value
        End Set
    End Property

    Private _ToeMedialXY As NurbsCurve
    ''' <summary>
    ''' ToeMedialXY and ToeLateralXY are independent of ToeMedialMetatarsalXY and
    ''' ToeLateralMetatarsalXY.
    ''' </summary>
    Public Property ToeMedialXY() As NurbsCurve
        Get
            Return _ToeMedialXY
        End Get
        Set(ByVal value As NurbsCurve)
            _ToeMedialXY = value
        End Set
    End Property
    Private _ToeLateralXY As NurbsCurve
    Public Property ToeLateralXY() As NurbsCurve
        Get
            Return _ToeLateralXY
        End Get
        Set(ByVal value As NurbsCurve)
            _ToeLateralXY = value
        End Set
    End Property

    Private _CTmxyAnterior As NurbsCurve
    ''' <summary>
    ''' The anterior toe curves for each side sit in their own fields and are not refreshed when the
    ''' side curves change.
    ''' </summary>
    Public Property CTmxyAnterior() As NurbsCurve
        Get
            Return _CTmxyAnterior
        End Get
        Set(ByVal value As NurbsCurve)
            _CTmxyAnterior = value
        End Set
    End Property
    Private _CTlxyAnterior As NurbsCurve
    Public Property CTlxyAnterior() As NurbsCurve
        Get
            Return _CTlxyAnterior
        End Get
        Set(ByVal value As NurbsCurve)
            _CTlxyAnterior = value
        End Set
    End Property


#End Region

#Region "Toe Ankle"

    Private _MedialToeSectionInner As NurbsCurve
    ''' <summary>
    ''' MedialToeSectionInner and MedialToeSectionShell are independent of MedialToeSection;
    ''' replacing the section leaves both as they were.
    ''' </summary>
    Public Property MedialToeSectionInner() As NurbsCurve
        Get
            Return _MedialToeSectionInner
        End Get
        Set(ByVal value As NurbsCurve)
            _MedialToeSectionInner = value
        End Set
    End Property
    Private _MedialToeSectionShell As NurbsCurve
    Public Property MedialToeSectionShell() As NurbsCurve
        Get
            Return _MedialToeSectionShell
        End Get
        Set(ByVal value As NurbsCurve)
            _MedialToeSectionShell = value
        End Set
    End Property
    Private _TmCSFillet As NurbsCurve
    ''' <summary>
    ''' The fillet curve is stored apart from TmCSFilletArc; assigning one never regenerates the
    ''' other.
    ''' </summary>
    Public Property TmCSFillet() As NurbsCurve
        Get
            Return _TmCSFillet
        End Get
        Set(ByVal value As NurbsCurve)
            _TmCSFillet = value
        End Set
    End Property
    ''' <summary>
    ''' Arc is a RhinoCommon structure, so the getter returns a copy. Changing the radius or plane
    ''' on that copy leaves the stored arc untouched; only assigning a whole new Arc changes it. An
    ''' unset arc is the default value with radius 0, so it reports IsValid as False. This arc is
    ''' also separate from TmCSFillet: replacing one never regenerates the other.
    ''' TmCSFilletArc is an Arc structure, so reading it returns a copy. Calling a mutating method
    ''' such as Transform on the property result changes only that copy; assign the result back to
    ''' keep it.
    ''' </summary>
    Private _TmCSFilletArc As Arc
    Public Property TmCSFilletArc() As Arc
        Get
            Return _TmCSFilletArc
        End Get
        Set(ByVal value As Arc)
            _TmCSFilletArc = value
        End Set
    End Property

    Private _LateralToeSectionInner As NurbsCurve
    Public Property LateralToeSectionInner() As NurbsCurve
        Get
            Return _LateralToeSectionInner
        End Get
        Set(ByVal value As NurbsCurve)
            _LateralToeSectionInner = value
        End Set
    End Property
    Private _LateralToeSectionShell As NurbsCurve
    Public Property LateralToeSectionShell() As NurbsCurve
        Get
            Return _LateralToeSectionShell
        End Get
        Set(ByVal value As NurbsCurve)
            _LateralToeSectionShell = value
        End Set
    End Property
    Private _TlCSFillet As NurbsCurve
    ''' <summary>
    ''' Same rule as TmCSFillet: the lateral fillet curve and its Arc are kept in two separate
    ''' fields.
    ''' </summary>
    Public Property TlCSFillet() As NurbsCurve
        Get
            Return _TlCSFillet
        End Get
        Set(ByVal value As NurbsCurve)
            _TlCSFillet = value
        End Set
    End Property
    ''' <summary>
    ''' A structure, like TmCSFilletArc: the getter returns a copy, and an unset value has radius 0
    ''' and reports IsValid as False.
    ''' Each fillet Arc and its fillet NurbsCurve are stored separately. Updating the Arc does not
    ''' rebuild TlCSFillet.
    ''' </summary>
    Private _TlCSFilletArc As Arc
    Public Property TlCSFilletArc() As Arc
        Get
            Return _TlCSFilletArc
        End Get
        Set(ByVal value As Arc)
            _TlCSFilletArc = value
        End Set
    End Property
    Private _TalarSectionInner As NurbsCurve
    ''' <summary>
    ''' Stored apart from TalarSection; replacing the section does not update this inner curve or
    ''' TaCSFillet.
    ''' </summary>
    Public Property TalarSectionInner() As NurbsCurve
        Get
            Return _TalarSectionInner
        End Get
        Set(ByVal value As NurbsCurve)
            _TalarSectionInner = value
        End Set
    End Property
    Private _TaCSFillet As NurbsCurve
    Public Property TaCSFillet() As NurbsCurve
        Get
            Return _TaCSFillet
        End Get
        Set(ByVal value As NurbsCurve)
            _TaCSFillet = value
        End Set
    End Property
    Private _TaCSFilletArc As Arc
    ''' <summary>
    ''' An Arc value copied on get and set. A curve made from a read arc with ToNurbsCurve is a new
    ''' object; neither this setter nor the TaCSFillet setter updates the other, so the caller must
    ''' assign both.
    ''' </summary>
    Public Property TaCSFilletArc() As Arc
        Get
            Return _TaCSFilletArc
        End Get
        Set(ByVal value As Arc)
            _TaCSFilletArc = value
        End Set
    End Property
    Private _ToeSectionFullMedialInner As NurbsCurve
    ''' <summary>
    ''' The Inner full-section fields are separate from the Shell and plain full-section fields on
    ''' each side.
    ''' </summary>
    Public Property ToeSectionFullMedialInner() As NurbsCurve
        Get
            Return _ToeSectionFullMedialInner
        End Get
        Set(ByVal value As NurbsCurve)
            _ToeSectionFullMedialInner = value
        End Set
    End Property
    Private _ToeSectionFullLateralInner As NurbsCurve
    Public Property ToeSectionFullLateralInner() As NurbsCurve
        Get
            Return _ToeSectionFullLateralInner
        End Get
        Set(ByVal value As NurbsCurve)
            _ToeSectionFullLateralInner = value
        End Set
    End Property
#End Region

#Region "Needed Gage Points"

    Private _InstepGuideMedial As NurbsCurve
    ''' <summary>
    ''' Though grouped under gage points, these members hold NurbsCurve values, not Point3d; a point
    ''' has to be taken from the curve, for example with PointAtStart, PointAtEnd or PointAt.
    ''' </summary>
    Public Property InstepGuideMedial() As NurbsCurve
        Get
            Return _InstepGuideMedial
        End Get
        Set(ByVal value As NurbsCurve)
            _InstepGuideMedial = value
        End Set
    End Property
    Private _InstepGuideLateral As NurbsCurve
    Public Property InstepGuideLateral() As NurbsCurve
        Get
            Return _InstepGuideLateral
        End Get
        Set(ByVal value As NurbsCurve)
            _InstepGuideLateral = value
        End Set
    End Property
    Private _WaistGuideMedial As NurbsCurve
    Public Property WaistGuideMedial() As NurbsCurve
        Get
            Return _WaistGuideMedial
        End Get
        Set(ByVal value As NurbsCurve)
            _WaistGuideMedial = value
        End Set
    End Property
    Private _WaistGuideLateral As NurbsCurve
    Public Property WaistGuideLateral() As NurbsCurve
        Get
            Return _WaistGuideLateral
        End Get
        Set(ByVal value As NurbsCurve)
            _WaistGuideLateral = value
        End Set
    End Property
    Private _SecondWaistGuideMedial As NurbsCurve
    Public Property SecondWaistGuideMedial() As NurbsCurve
        Get
            Return _SecondWaistGuideMedial
        End Get
        Set(ByVal value As NurbsCurve)
            _SecondWaistGuideMedial = value
        End Set
    End Property
    Private _SecondWaistGuideLateral As NurbsCurve
    Public Property SecondWaistGuideLateral() As NurbsCurve
        Get
            Return _SecondWaistGuideLateral
        End Get
        Set(ByVal value As NurbsCurve)
            _SecondWaistGuideLateral = value
        End Set
    End Property

    ''' <summary>
    ''' HeelGuideMedial and HeelGuideLateral are independent of HeelGuide and of the heel guide
    ''' distal curves.
    ''' </summary>
    Private _HeelGuideMedial As NurbsCurve
    Public Property HeelGuideMedial() As NurbsCurve
        Get
            Return _HeelGuideMedial
        End Get
        Set(ByVal value As NurbsCurve)
            _HeelGuideMedial = value
        End Set
    End Property
    Private _HeelGuideLateral As NurbsCurve
    Public Property HeelGuideLateral() As NurbsCurve
        Get
            Return _HeelGuideLateral
        End Get
        Set(ByVal value As NurbsCurve)
            _HeelGuideLateral = value
        End Set
    End Property
    Private _FirstArchGuideMedial As NurbsCurve
    Public Property FirstArchGuideMedial() As NurbsCurve
        Get
            Return _FirstArchGuideMedial
        End Get
        Set(ByVal value As NurbsCurve)
            _FirstArchGuideMedial = value
        End Set
    End Property
    Private _FirstArchGuideLateral As NurbsCurve
    Public Property FirstArchGuideLateral() As NurbsCurve
        Get
            Return _FirstArchGuideLateral
        End Get
        Set(ByVal value As NurbsCurve)
            _FirstArchGuideLateral = value
        End Set
    End Property
    Private _SecondArchGuideMedial As NurbsCurve
    Public Property SecondArchGuideMedial() As NurbsCurve
        Get
            Return _SecondArchGuideMedial
        End Get
        Set(ByVal value As NurbsCurve)
            _SecondArchGuideMedial = value
        End Set
    End Property
    Private _SecondArchGuideLateral As NurbsCurve
    Public Property SecondArchGuideLateral() As NurbsCurve
        Get
            Return _SecondArchGuideLateral
        End Get
        Set(ByVal value As NurbsCurve)
            _SecondArchGuideLateral = value
        End Set
    End Property

    Private _BallGirthMedial As NurbsCurve
    ''' <summary>
    ''' BallGirthMedial and BallGirthLateral are separate from the posterior and distal ball girth
    ''' fields; none of these sets updates another.
    ''' </summary>
    Public Property BallGirthMedial() As NurbsCurve
        Get
            Return _BallGirthMedial
        End Get
        Set(ByVal value As NurbsCurve)
            _BallGirthMedial = value
        End Set
    End Property
    Private _BallGirthLateral As NurbsCurve
    Public Property BallGirthLateral() As NurbsCurve
        Get
            Return _BallGirthLateral
        End Get
        Set(ByVal value As NurbsCurve)
            _BallGirthLateral = value
        End Set
    End Property
#End Region

    Private _HeelSeatLinexz As NurbsCurve
    ''' <summary>
    ''' Declared outside any #Region; like the rest it is a plain reference slot with no checks on
    ''' set.
    ''' </summary>
    Public Property HeelSeatLinexz() As NurbsCurve
        Get
            Return _HeelSeatLinexz
        End Get
        Set(ByVal value As NurbsCurve)
            _HeelSeatLinexz = value
        End Set
    End Property

#Region "Side Curves"

    Private _ArchProfileXZ As NurbsCurve
    ''' <summary>
    ''' ArchProfileXZ, ArchProfileLateral and ArchProfileMedial are three independent references;
    ''' the side profiles are not split from this one here.
    ''' </summary>
    Public Property ArchProfileXZ() As NurbsCurve
        Get
            Return _ArchProfileXZ
        End Get
        Set(ByVal value As NurbsCurve)
            _ArchProfileXZ = value
        End Set
    End Property
    Private _ArchProfileLateral As NurbsCurve
    Public Property ArchProfileLateral() As NurbsCurve
        Get
            Return _ArchProfileLateral
        End Get
        Set(ByVal value As NurbsCurve)
            _ArchProfileLateral = value
        End Set
    End Property
    Private _ArchProfileMedial As NurbsCurve
    Public Property ArchProfileMedial() As NurbsCurve
        Get
            Return _ArchProfileMedial
        End Get
        Set(ByVal value As NurbsCurve)
            _ArchProfileMedial = value
        End Set
    End Property

    ''' <summary>
    ''' This field is kept apart from ArchProfileXZ. Assigning ArchProfileXZ leaves this curve
    ''' exactly as it was.
    ''' CApxzOrig keeps its shape only if it holds its own instance. If it holds the same object as
    ''' CApxz, in-place changes to CApxz alter it as well.
    ''' </summary>
    Private _CApxzOrig As NurbsCurve
    Public Property CApxzOrig() As NurbsCurve
        Get
            Return _CApxzOrig
        End Get
        Set(ByVal value As NurbsCurve)
            _CApxzOrig = value
        End Set
    End Property

    Private _ToeSectionXZ As NurbsCurve
    ''' <summary>
    ''' ToeSectionXZ is stored apart from ToeSectionFull and its pieces; neither setter affects the
    ''' other.
    ''' </summary>
    Public Property ToeSectionXZ() As NurbsCurve
        Get
            Return _ToeSectionXZ
        End Get
        Set(ByVal value As NurbsCurve)
            _ToeSectionXZ = value
        End Set
    End Property
    Private _ArchMedialPosterior As NurbsCurve
    ''' <summary>
    ''' ArchMedialPosterior and ArchLateralPosterior are separate from ArchMedial and ArchLateral;
    ''' replacing an arch curve leaves its posterior curve unchanged.
    ''' </summary>
    Public Property ArchMedialPosterior() As NurbsCurve
        Get
            Return _ArchMedialPosterior
        End Get
        Set(ByVal value As NurbsCurve)
            _ArchMedialPosterior = value
        End Set
    End Property
    Private _ArchLateralPosterior As NurbsCurve
    Public Property ArchLateralPosterior() As NurbsCurve
        Get
            Return _ArchLateralPosterior
        End Get
        Set(ByVal value As NurbsCurve)
            _ArchLateralPosterior = value
        End Set
    End Property
#End Region

    Private _MmxyArcCurve As NurbsCurve
    ''' <summary>
    ''' MmxyArcCurve, ToeMedialMetatarsalXY and TmxyCornerFilletCurve are three separate slots; none
    ''' is recomputed when another is assigned.
    ''' </summary>
    Public Property MmxyArcCurve() As NurbsCurve
        Get
            Return _MmxyArcCurve
        End Get
        Set(ByVal value As NurbsCurve)
            _MmxyArcCurve = value
        End Set
    End Property
    Private _ToeMedialMetatarsalXY As NurbsCurve
    Public Property ToeMedialMetatarsalXY() As NurbsCurve
        Get
            Return _ToeMedialMetatarsalXY
        End Get
        Set(ByVal value As NurbsCurve)
            _ToeMedialMetatarsalXY = value
        End Set
    End Property

    Private _TmxyCornerFilletCurve As NurbsCurve
    Public Property TmxyCornerFilletCurve() As NurbsCurve
        Get
            Return _TmxyCornerFilletCurve
        End Get
        Set(ByVal value As NurbsCurve)
            _TmxyCornerFilletCurve = value
        End Set
    End Property

    Private _CTmaxy As NurbsCurve
    ''' <summary>
    ''' Stored independently of CTmxyAnterior and ToeMedialXY; it reads Nothing until assigned.
    ''' </summary>
    Public Property CTmaxy() As NurbsCurve
        Get
            Return _CTmaxy
        End Get
        Set(ByVal value As NurbsCurve)
            _CTmaxy = value
        End Set
    End Property

    Private _MlxyArcCurve As NurbsCurve
    ''' <summary>
    ''' The lateral arc curve mirrors MmxyArcCurve in type only and shares no storage with it.
    ''' </summary>
    Public Property MlxyArcCurve() As NurbsCurve
        Get
            Return _MlxyArcCurve
        End Get
        Set(ByVal value As NurbsCurve)
            _MlxyArcCurve = value
        End Set
    End Property
    Private _ToeLateralMetatarsalXY As NurbsCurve
    Public Property ToeLateralMetatarsalXY() As NurbsCurve
        Get
            Return _ToeLateralMetatarsalXY
        End Get
        Set(ByVal value As NurbsCurve)
            _ToeLateralMetatarsalXY = value
        End Set
    End Property

    Private _TlxyCornerFilletCurve As NurbsCurve
    ''' <summary>
    ''' Independent of ToeLateralMetatarsalXY and MlxyArcCurve; assigning it neither reads nor
    ''' changes them.
    ''' </summary>
    Public Property TlxyCornerFilletCurve() As NurbsCurve
        Get
            Return _TlxyCornerFilletCurve
        End Get
        Set(ByVal value As NurbsCurve)
            _TlxyCornerFilletCurve = value
        End Set
    End Property

End Class
