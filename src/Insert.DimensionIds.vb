Imports System.Drawing
Imports System.Windows.Forms
Imports Rhino
Imports Rhino.Input.Custom
Imports Rhino.DocObjects
Imports Rhino.Commands
Imports Rhino.Geometry
Imports Rhino.Collections
Imports System.Math

Partial Public Class Insert

#Region "Properties"

    ''' <summary>
    ''' This partial class keeps two kinds of members in this region. Some properties hold
    ''' annotation objects such as LinearDimension and RadialDimension. The rest hold only the Guid
    ''' of an object drawn in the Rhino document. Every setter stores its value as given. No setter
    ''' checks the value, raises an event or changes the document, so keeping these in step with the
    ''' document is up to the caller. For the dimension properties, the getter hands back the held
    ''' instance itself rather than a copy, so edits made through it change what this object holds.
    ''' </summary>
    Public Property DA1CSCenterOffset() As LinearDimension
        Get
            ' The getter has no lazy creation and no fallback, so a dimension that was assigned
            ' Nothing comes back as Nothing, and any member access on it then throws
            ' NullReferenceException. Two reads in a row return the same instance. A caller can
            ' test with Is whether the stored dimension was replaced since an earlier read.
            Return _DA1CSCenterOffset
        End Get
        Set(ByVal value As LinearDimension)
            ' Only the reference changes. The LinearDimension stored before is neither disposed
            ' nor edited here, so a caller that still holds it keeps a usable object. One instance
            ' may sit in several of these properties at once, and an edit made through any of them
            ' is then seen through all of them.
            _DA1CSCenterOffset = value
        End Set
    End Property

    ''' <summary>
    ''' Each center offset property has its own backing field. Assigning to DA2CSCenterOffset
    ''' therefore leaves the A1 and A3 values untouched, even when the same dimension object is
    ''' assigned to all three.
    ''' </summary>
    Public Property DA2CSCenterOffset() As LinearDimension
        Get
            ' Like every getter in this region, this takes no lock. Reference reads and writes are
            ' atomic in .NET, so a read racing a write on another thread returns either the old or
            ' the new reference, never a mix of the two.
            Return _DA2CSCenterOffset
        End Get
        Set(ByVal value As LinearDimension)
            ' Assigning Nothing is accepted and clears the stored reference. Later reads of
            ' DA2CSCenterOffset then return Nothing until a new dimension is set.
            _DA2CSCenterOffset = value
        End Set
    End Property

    ''' <summary>
    ''' A1, A2 and A3 each have exactly one LinearDimension center offset here. The three properties
    ''' have the same type, so passing one where another was meant compiles without warning.
    ''' </summary>
    Public Property DA3CSCenterOffset() As LinearDimension
        Get
            Return _DA3CSCenterOffset
        End Get
        Set(ByVal value As LinearDimension)
            ' Replacing the A3 center offset does not touch the A3 cross-section IDs further down.
            ' Each of those is a separate Guid field that keeps whatever ID it held before.
            _DA3CSCenterOffset = value
        End Set
    End Property

    ''' <summary>
    ''' The l in Ml is a lowercase letter L, not the digit one. DMlCSCenterOffset and a mistyped
    ''' DM1CSCenterOffset are different identifiers, and the second one does not compile.
    ''' </summary>
    Public Property DMlCSCenterOffset() As LinearDimension
        Get
            Return _DMlCSCenterOffset
        End Get
        Set(ByVal value As LinearDimension)
            ' The setter stores whatever LinearDimension it is given. It makes no check against
            ' the Ml cross-section IDs, so the dimension and those IDs can describe different
            ' states until the caller updates both.
            _DMlCSCenterOffset = value
        End Set
    End Property

    ''' <summary>
    ''' DMmCSCenterOffset differs from DMlCSCenterOffset only in one letter, m versus l. Both
    ''' properties have the same type, so swapping them at a call site compiles and the compiler
    ''' gives no warning for that mistake.
    ''' </summary>
    Public Property DMmCSCenterOffset() As LinearDimension
        Get
            Return _DMmCSCenterOffset
        End Get
        Set(ByVal value As LinearDimension)
            _DMmCSCenterOffset = value
        End Set
    End Property

    ''' <summary>
    ''' This is the sixth and last center offset dimension. A search for names starting with DT
    ''' finds it and all the T profile, depth and cross-section properties below. The same search
    ''' also finds the two DThreeQuarter properties, which begin with the same two letters.
    ''' </summary>
    Public Property DTCSCenterOffset() As LinearDimension
        Get
            Return _DTCSCenterOffset
        End Get
        Set(ByVal value As LinearDimension)
            ' Like the other five center offset setters, this accepts any LinearDimension or
            ' Nothing. It does not compare the new value with the old one, so assigning the same
            ' instance again is harmless and changes nothing.
            _DTCSCenterOffset = value
        End Set
    End Property

    ''' <summary>
    ''' This is the only groove depth held in this class. No depth property exists for a single
    ''' medial or lateral groove.
    ''' </summary>
    Public Property DGrooveDepth() As LinearDimension
        Get
            ' The getter returns the stored instance itself. A caller that edits it in place, for
            ' example by moving its points, changes what every later reader of DGrooveDepth sees
            ' without ever calling the setter.
            Return _DGrooveDepth
        End Get
        Set(ByVal value As LinearDimension)
            ' The setter is the only way to point DGrooveDepth at a different object. In-place
            ' edits of the current object bypass it entirely, so no code placed here would see
            ' those changes.
            _DGrooveDepth = value
        End Set
    End Property

    ''' <summary>
    ''' The medial groove properties run in this order: start, length 1, gap 12, length 2, gap 23,
    ''' length 3, gap 34, length 4. Code that lays the grooves out along the insert relies on that
    ''' order. Only the first entry is a LinearDimension.
    ''' </summary>
    Public Property DMedialGroove1Start() As LinearDimension
        Get
            ' Each groove set holds eight properties: one start, four lengths and the three gaps
            ' between neighbouring lengths, since four lengths need 4 − 1 = 3 gaps.
            Return _DMedialGroove1Start
        End Get
        Set(ByVal value As LinearDimension)
            ' A loop that walks all eight medial entries cannot use a single LinearDimension or
            ' RadialDimension variable. The start is of one type and the seven entries after it
            ' are of the other, so the start has to be handled apart or through a shared base
            ' type.
            _DMedialGroove1Start = value
        End Set
    End Property

    ''' <summary>
    ''' Groove starts are LinearDimension, but groove lengths and the gaps between grooves are
    ''' RadialDimension. The two types are not interchangeable, so a value built as one kind cannot
    ''' be stored in a property declared as the other.
    ''' </summary>
    Public Property DMedialGroove1Length() As RadialDimension
        Get
            ' Only the type of the first groove length is fixed here. Nothing in this property
            ' checks that the length is positive or that it leaves room for gap 12 and groove 2.
            Return _DMedialGroove1Length
        End Get
        Set(ByVal value As RadialDimension)
            ' Storing a new length does not move the gap or the later lengths. Each medial entry
            ' is a separate field, so a change meant to shift the later grooves has to be written
            ' by the caller, property by property.
            _DMedialGroove1Length = value
        End Set
    End Property

    ''' <summary>
    ''' The gap properties sit between the length properties they separate. Reordering how they are
    ''' read or applied would shift every later groove along the insert.
    ''' </summary>
    Public Property DMedialGroove12Gap() As RadialDimension
        Get
            ' Gap names carry the numbers of the two grooves they separate: 12 lies between
            ' lengths 1 and 2, 23 between 2 and 3, and 34 between 3 and 4. There is no gap
            ' numbered 01 or 45.
            Return _DMedialGroove12Gap
        End Get
        Set(ByVal value As RadialDimension)
            ' Gaps and lengths are both RadialDimension. A gap can be stored where a length was
            ' meant, or the other way round, without any compile error, and only the property name
            ' tells them apart.
            _DMedialGroove12Gap = value
        End Set
    End Property

    Public Property DMedialGroove2Length() As RadialDimension
        Get
            ' The number in the name is the only thing that ties this value to the second groove.
            ' No array or index links the eight medial properties together.
            Return _DMedialGroove2Length
        End Get
        Set(ByVal value As RadialDimension)
            _DMedialGroove2Length = value
        End Set
    End Property

    Public Property DMedialGroove23Gap() As RadialDimension
        Get
            ' DMedialGroove23Gap has no reference to DMedialGroove2Length or DMedialGroove3Length.
            ' Changing either neighbour leaves this gap as it was.
            Return _DMedialGroove23Gap
        End Get
        Set(ByVal value As RadialDimension)
            _DMedialGroove23Gap = value
        End Set
    End Property

    ''' <summary>
    ''' The third length follows gap 23 in declaration order. Declaration order has no effect on how
    ''' VB stores or reads the properties, though, so any ordering rule lives in the callers.
    ''' </summary>
    Public Property DMedialGroove3Length() As RadialDimension
        Get
            Return _DMedialGroove3Length
        End Get
        Set(ByVal value As RadialDimension)
            _DMedialGroove3Length = value
        End Set
    End Property

    Public Property DMedialGroove34Gap() As RadialDimension
        Get
            ' DMedialGroove34Gap is the last gap of the medial set. Only DMedialGroove4Length
            ' follows it, and there is no gap after groove 4.
            Return _DMedialGroove34Gap
        End Get
        Set(ByVal value As RadialDimension)
            _DMedialGroove34Gap = value
        End Set
    End Property

    Public Property DMedialGroove4Length() As RadialDimension
        Get
            ' DMedialGroove4Length closes the medial set, and a full medial layout needs all eight
            ' properties set. This class keeps no flag or count of which of them have been set.
            Return _DMedialGroove4Length
        End Get
        Set(ByVal value As RadialDimension)
            _DMedialGroove4Length = value
        End Set
    End Property

    ''' <summary>
    ''' The lateral grooves follow the same start, length and gap order as the medial set above,
    ''' with the same mix of LinearDimension for the start and RadialDimension for lengths and gaps.
    ''' </summary>
    Public Property DLateralGroove1Start() As LinearDimension
        Get
            ' The lateral start is a separate field from the medial start. The two can hold
            ' different dimensions or the very same instance, and nothing here keeps them in step.
            Return _DLateralGroove1Start
        End Get
        Set(ByVal value As LinearDimension)
            _DLateralGroove1Start = value
        End Set
    End Property

    Public Property DLateralGroove1Length() As RadialDimension
        Get
            ' The first lateral length is read independently of the first medial length. Reading
            ' or replacing one leaves the other as it was.
            Return _DLateralGroove1Length
        End Get
        Set(ByVal value As RadialDimension)
            ' Passing a RadialDimension here replaces only the lateral first length. The seven
            ' other lateral entries and all eight medial entries keep their current objects.
            _DLateralGroove1Length = value
        End Set
    End Property

    ''' <summary>
    ''' This is the first lateral gap, sitting between lateral length 1 and lateral length 2, in the
    ''' same order as the medial set.
    ''' </summary>
    Public Property DLateralGroove12Gap() As RadialDimension
        Get
            Return _DLateralGroove12Gap
        End Get
        Set(ByVal value As RadialDimension)
            ' DLateralGroove12Gap and DMedialGroove12Gap differ only in the side word and share
            ' the type RadialDimension. A swap between them therefore compiles silently.
            _DLateralGroove12Gap = value
        End Set
    End Property

    Public Property DLateralGroove2Length() As RadialDimension
        Get
            ' Lateral length 2 sits between gaps 12 and 23 by name only. The getter has no access
            ' to either gap.
            Return _DLateralGroove2Length
        End Get
        Set(ByVal value As RadialDimension)
            _DLateralGroove2Length = value
        End Set
    End Property

    Public Property DLateralGroove23Gap() As RadialDimension
        Get
            ' Gap 23 on the lateral side is the second of three lateral gaps. Its value is stored
            ' as given, with no check against the lengths on either side.
            Return _DLateralGroove23Gap
        End Get
        Set(ByVal value As RadialDimension)
            _DLateralGroove23Gap = value
        End Set
    End Property

    Public Property DLateralGroove3Length() As RadialDimension
        Get
            ' Lateral length 3 is the third of four lateral lengths. Like its neighbours, it can
            ' be read even if the earlier lateral entries hold Nothing, since each getter only
            ' returns its own field.
            Return _DLateralGroove3Length
        End Get
        Set(ByVal value As RadialDimension)
            _DLateralGroove3Length = value
        End Set
    End Property

    Public Property DLateralGroove34Gap() As RadialDimension
        Get
            ' DLateralGroove34Gap is the final lateral gap. Eight lateral properties in all mirror
            ' the eight medial ones.
            Return _DLateralGroove34Gap
        End Get
        Set(ByVal value As RadialDimension)
            _DLateralGroove34Gap = value
        End Set
    End Property

    Public Property DLateralGroove4Length() As RadialDimension
        Get
            ' DLateralGroove4Length is the last of the sixteen groove entries, eight medial and
            ' eight lateral. Of these, two are LinearDimension starts and fourteen are
            ' RadialDimension lengths and gaps.
            Return _DLateralGroove4Length
        End Get
        Set(ByVal value As RadialDimension)
            _DLateralGroove4Length = value
        End Set
    End Property

    ''' <summary>
    ''' The sandal thickness and toe thickness are held as dimension objects, like the center
    ''' offsets and groove values above, rather than as IDs.
    ''' </summary>
    Public Property DSandalThickness() As LinearDimension
        Get
            ' DSandalThickness and DSandalToeThickness are two independent LinearDimension values.
            ' The class holds no relation between them, so a toe thickness larger than the overall
            ' thickness is accepted without complaint.
            Return _DSandalThickness
        End Get
        Set(ByVal value As LinearDimension)
            _DSandalThickness = value
        End Set
    End Property

    Public Property DSandalToeThickness() As LinearDimension
        Get
            ' Reads return the stored toe thickness object as is. A caller that needs an unchanged
            ' copy before editing must make one itself, for example with the Duplicate method that
            ' RhinoCommon geometry types provide.
            Return _DSandalToeThickness
        End Get
        Set(ByVal value As LinearDimension)
            _DSandalToeThickness = value
        End Set
    End Property

    ''' <summary>
    ''' From here on each property holds a Guid, not the object itself. Guid is a value type, so the
    ''' getter returns a copy and the stored ID changes only through the setter. Assigning a new ID
    ''' re-points this instance and leaves the objects in the document as they were.
    ''' </summary>
    Public Property DArchLengthID() As Guid
        Get
            ' Guid is a 16-byte structure, and .NET does not guarantee that reads and writes of it
            ' are atomic. If one thread sets DArchLengthID while another reads it, the reader can
            ' see part of the old ID and part of the new one, so callers sharing an instance
            ' across threads need their own lock.
            Return _DArchLengthID
        End Get
        Set(ByVal value As Guid)
            ' The setter accepts any Guid, including one already stored in another property of
            ' this region. Duplicates are not detected, so two properties can name the same Rhino
            ' object.
            _DArchLengthID = value
        End Set
    End Property

    Public Property DInstepLengthID() As Guid
        Get
            ' DInstepLengthID, like DArchLengthID, belongs to no m or l set. No dimension property
            ' is stored beside it in this region.
            Return _DInstepLengthID
        End Get
        Set(ByVal value As Guid)
            _DInstepLengthID = value
        End Set
    End Property

    Public Property DForeFootTwistAngleID() As Guid
        Get
            ' Forefoot and rearfoot each get two IDs, an angle and a length as percent, making
            ' four properties in all. Only the words ForeFoot and RearFoot keep the two pairs
            ' apart, and all four share the type Guid.
            Return _DForeFootTwistAngleID
        End Get
        Set(ByVal value As Guid)
            _DForeFootTwistAngleID = value
        End Set
    End Property

    ''' <summary>
    ''' Despite the name, this property holds a Guid, not a percentage. The percentage itself is not
    ''' stored in this class.
    ''' </summary>
    Public Property DForeFootTwistLengthAsPercentLastLengthID() As Guid
        Get
            Return _DForeFootTwistLengthAsPercentLastLengthID
        End Get
        Set(ByVal value As Guid)
            ' Setting this ID leaves DForeFootTwistAngleID alone. The angle and the length are
            ' stored apart, so a caller that redraws both must set both.
            _DForeFootTwistLengthAsPercentLastLengthID = value
        End Set
    End Property

    Public Property DRearFootTwistAngleID() As Guid
        Get
            ' Compare IDs such as this one with = or Equals. Both compare all 16 bytes, so two
            ' Guid values built separately compare equal when they name the same object.
            Return _DRearFootTwistAngleID
        End Get
        Set(ByVal value As Guid)
            _DRearFootTwistAngleID = value
        End Set
    End Property

    ''' <summary>
    ''' Like the forefoot twist length above, this holds an object ID, not a percentage value.
    ''' </summary>
    Public Property DRearFootTwistLengthAsPercentLastLengthID() As Guid
        Get
            Return _DRearFootTwistLengthAsPercentLastLengthID
        End Get
        Set(ByVal value As Guid)
            ' Passing one of these properties ByRef to a method makes VB copy the value into a
            ' temporary. The setter is then called with the result after the method returns, even
            ' if the method did not change the value.
            _DRearFootTwistLengthAsPercentLastLengthID = value
        End Set
    End Property

    Public Property DThreeQuarterOrthoticRotationFromBallLineID() As Guid
        Get
            ' The three-quarter orthotic group has two IDs: this rotation and the percent distance
            ' behind the ball line. Neither setter reads or changes the other.
            Return _DThreeQuarterOrthoticRotationFromBallLineID
        End Get
        Set(ByVal value As Guid)
            _DThreeQuarterOrthoticRotationFromBallLineID = value
        End Set
    End Property

    ''' <summary>
    ''' The percentage named here is not stored in this class; only the ID of the referenced object
    ''' is kept.
    ''' </summary>
    Public Property DThreeQuarterOrthoticPercentDistanceBehindBallLineID() As Guid
        Get
            Return _DThreeQuarterOrthoticPercentDistanceBehindBallLineID
        End Get
        Set(ByVal value As Guid)
            ' The stored ID stays as set until this setter runs again. Nothing in this property
            ' clears it when the object it names is removed from the document.
            _DThreeQuarterOrthoticPercentDistanceBehindBallLineID = value
        End Set
    End Property

    ''' <summary>
    ''' Each section has one depth ID. H also carries a posterior depth and a contact depth, and T
    ''' carries an anterior depth at 398. Code that walks the depths section by section must allow
    ''' for those extra entries.
    ''' </summary>
    Public Property DHPosteriorDepthID() As Guid
        Get
            Return _DHPosteriorDepthID
        End Get
        Set(ByVal value As Guid)
            ' Counting every depth ID: H has three, T has two, and A1, A2, A3, Ml and Mm have one
            ' each. That gives 3 + 2 + 5 = 10 depth properties.
            _DHPosteriorDepthID = value
        End Set
    End Property

    Public Property DHContactDepthID() As Guid
        Get
            Return _DHContactDepthID
        End Get
        Set(ByVal value As Guid)
            _DHContactDepthID = value
        End Set
    End Property

    Public Property DHDepthID() As Guid
        Get
            ' Of the three H depth IDs, this one has no qualifier in its name. DHDepthID,
            ' DHContactDepthID and DHPosteriorDepthID are separate fields and can name three
            ' different objects or the same one.
            Return _DHDepthID
        End Get
        Set(ByVal value As Guid)
            _DHDepthID = value
        End Set
    End Property

    Public Property DA1DepthID() As Guid
        Get
            Return _DA1DepthID
        End Get
        Set(ByVal value As Guid)
            ' The A1, A2 and A3 depth IDs have one field each, with no posterior, contact or
            ' anterior variant.
            _DA1DepthID = value
        End Set
    End Property

    Public Property DA2DepthID() As Guid
        Get
            Return _DA2DepthID
        End Get
        Set(ByVal value As Guid)
            _DA2DepthID = value
        End Set
    End Property

    Public Property DA3DepthID() As Guid
        Get
            Return _DA3DepthID
        End Get
        Set(ByVal value As Guid)
            _DA3DepthID = value
        End Set
    End Property

    Public Property DMlDepthID() As Guid
        Get
            Return _DMlDepthID
        End Get
        Set(ByVal value As Guid)
            ' As with the center offsets, the l in DMlDepthID is a letter, not a digit. DMlDepthID
            ' and DMmDepthID have the same type and are easy to swap.
            _DMlDepthID = value
        End Set
    End Property

    Public Property DMmDepthID() As Guid
        Get
            Return _DMmDepthID
        End Get
        Set(ByVal value As Guid)
            _DMmDepthID = value
        End Set
    End Property

    Public Property DTDepthID() As Guid
        Get
            Return _DTDepthID
        End Get
        Set(ByVal value As Guid)
            ' DTDepthID is the plain T depth. The next property, DTAnteriorDepthID, is the only
            ' other T depth, so T has two depth IDs against H's three.
            _DTDepthID = value
        End Set
    End Property

    Public Property DTAnteriorDepthID() As Guid
        Get
            Return _DTAnteriorDepthID
        End Get
        Set(ByVal value As Guid)
            ' Setting the anterior T depth does not touch DTDepthID. The two T depth fields are
            ' written only through their own setters.
            _DTAnteriorDepthID = value
        End Set
    End Property

    Public Property DHProfileCSAngleID() As Guid
        Get
            ' Each profile group, H and T, has eight IDs: angle, height and length, two control
            ' points, and three numbered sections, so 3 + 2 + 3 = 8.
            Return _DHProfileCSAngleID
        End Get
        Set(ByVal value As Guid)
            _DHProfileCSAngleID = value
        End Set
    End Property

    Public Property DHProfileCSHeightID() As Guid
        Get
            Return _DHProfileCSHeightID
        End Get
        Set(ByVal value As Guid)
            _DHProfileCSHeightID = value
        End Set
    End Property

    Public Property DHProfileCSLengthID() As Guid
        Get
            Return _DHProfileCSLengthID
        End Get
        Set(ByVal value As Guid)
            ' The profile length ID is stored apart from the profile height and angle IDs.
            ' Replacing one leaves the other two naming what they named before.
            _DHProfileCSLengthID = value
        End Set
    End Property

    Public Property DHProfileCSCPInnerID() As Guid
        Get
            Return _DHProfileCSCPInnerID
        End Get
        Set(ByVal value As Guid)
            ' The inner and outer control point IDs are two fields with nothing that orders them.
            ' Storing the outer ID in the inner property is accepted just the same.
            _DHProfileCSCPInnerID = value
        End Set
    End Property

    Public Property DHProfileCSCPOuterID() As Guid
        Get
            Return _DHProfileCSCPOuterID
        End Get
        Set(ByVal value As Guid)
            _DHProfileCSCPOuterID = value
        End Set
    End Property

    ''' <summary>
    ''' The H profile uses inner and outer control points. The T profile at 506 uses anterior and
    ''' posterior control points instead, so code shared between the two profiles cannot look the
    ''' points up under the same names.
    ''' </summary>
    Public Property DHProfileCS1ID() As Guid
        Get
            ' The numbered sections 1, 2 and 3 are separate fields with no shared array. A caller
            ' that visits them must name each property in turn.
            Return _DHProfileCS1ID
        End Get
        Set(ByVal value As Guid)
            _DHProfileCS1ID = value
        End Set
    End Property

    Public Property DHProfileCS2ID() As Guid
        Get
            Return _DHProfileCS2ID
        End Get
        Set(ByVal value As Guid)
            _DHProfileCS2ID = value
        End Set
    End Property

    Public Property DHProfileCS3ID() As Guid
        Get
            Return _DHProfileCS3ID
        End Get
        Set(ByVal value As Guid)
            _DHProfileCS3ID = value
        End Set
    End Property

    Public Property DTProfileCSAngleID() As Guid
        Get
            ' The T profile begins with the same angle, height and length IDs as the H profile, so
            ' those three can be handled alike for both profiles.
            Return _DTProfileCSAngleID
        End Get
        Set(ByVal value As Guid)
            _DTProfileCSAngleID = value
        End Set
    End Property

    Public Property DTProfileCSHeightID() As Guid
        Get
            Return _DTProfileCSHeightID
        End Get
        Set(ByVal value As Guid)
            _DTProfileCSHeightID = value
        End Set
    End Property

    Public Property DTProfileCSLengthID() As Guid
        Get
            Return _DTProfileCSLengthID
        End Get
        Set(ByVal value As Guid)
            _DTProfileCSLengthID = value
        End Set
    End Property

    ''' <summary>
    ''' The control point names here are anterior and posterior, where the H profile above uses
    ''' inner and outer. Both profiles still have three numbered sections.
    ''' </summary>
    Public Property DTProfileCSCPAnteriorID() As Guid
        Get
            Return _DTProfileCSCPAnteriorID
        End Get
        Set(ByVal value As Guid)
            _DTProfileCSCPAnteriorID = value
        End Set
    End Property

    Public Property DTProfileCSCPPosteriorID() As Guid
        Get
            ' DTProfileCSCPPosteriorID is the second of the two T profile control points. It is
            ' followed by sections 1 to 3, the same count as the H profile.
            Return _DTProfileCSCPPosteriorID
        End Get
        Set(ByVal value As Guid)
            _DTProfileCSCPPosteriorID = value
        End Set
    End Property

    Public Property DTProfileCS1ID() As Guid
        Get
            Return _DTProfileCS1ID
        End Get
        Set(ByVal value As Guid)
            _DTProfileCS1ID = value
        End Set
    End Property

    Public Property DTProfileCS2ID() As Guid
        Get
            Return _DTProfileCS2ID
        End Get
        Set(ByVal value As Guid)
            _DTProfileCS2ID = value
        End Set
    End Property

    Public Property DTProfileCS3ID() As Guid
        Get
            Return _DTProfileCS3ID
        End Get
        Set(ByVal value As Guid)
            ' DTProfileCS3ID closes the T profile at eight IDs, matching the H profile's count.
            _DTProfileCS3ID = value
        End Set
    End Property

    ''' <summary>
    ''' The two contact sets, the m-set here and the l-set at 623, share one layout: angle, height,
    ''' length, inner and outer control points, and sections 1 to 3. The H sets at 695 and 767
    ''' follow the same layout.
    ''' </summary>
    Public Property DHContactCSmAngleID() As Guid
        Get
            ' The m-set and l-set of the H contact group are independent groups of eight IDs each.
            ' Nothing ties DHContactCSmAngleID to DHContactCSlAngleID, so a caller that mirrors
            ' one side onto the other has to copy each ID itself.
            Return _DHContactCSmAngleID
        End Get
        Set(ByVal value As Guid)
            _DHContactCSmAngleID = value
        End Set
    End Property

    Public Property DHContactCSmHeightID() As Guid
        Get
            Return _DHContactCSmHeightID
        End Get
        Set(ByVal value As Guid)
            _DHContactCSmHeightID = value
        End Set
    End Property

    Public Property DHContactCSmLengthID() As Guid
        Get
            Return _DHContactCSmLengthID
        End Get
        Set(ByVal value As Guid)
            _DHContactCSmLengthID = value
        End Set
    End Property

    Public Property DHContactCSmCPInnerID() As Guid
        Get
            Return _DHContactCSmCPInnerID
        End Get
        Set(ByVal value As Guid)
            _DHContactCSmCPInnerID = value
        End Set
    End Property

    Public Property DHContactCSmCPOuterID() As Guid
        Get
            Return _DHContactCSmCPOuterID
        End Get
        Set(ByVal value As Guid)
            _DHContactCSmCPOuterID = value
        End Set
    End Property

    Public Property DHContactCSm1ID() As Guid
        Get
            ' Sections are numbered from 1, not 0, and the H contact m-set ends at section 3.
            Return _DHContactCSm1ID
        End Get
        Set(ByVal value As Guid)
            _DHContactCSm1ID = value
        End Set
    End Property

    Public Property DHContactCSm2ID() As Guid
        Get
            Return _DHContactCSm2ID
        End Get
        Set(ByVal value As Guid)
            _DHContactCSm2ID = value
        End Set
    End Property

    Public Property DHContactCSm3ID() As Guid
        Get
            Return _DHContactCSm3ID
        End Get
        Set(ByVal value As Guid)
            _DHContactCSm3ID = value
        End Set
    End Property

    Public Property DHContactCSlAngleID() As Guid
        Get
            ' The l-set begins here and repeats the m-set layout field for field, with l in place
            ' of m, giving eight IDs again.
            Return _DHContactCSlAngleID
        End Get
        Set(ByVal value As Guid)
            _DHContactCSlAngleID = value
        End Set
    End Property

    Public Property DHContactCSlHeightID() As Guid
        Get
            Return _DHContactCSlHeightID
        End Get
        Set(ByVal value As Guid)
            _DHContactCSlHeightID = value
        End Set
    End Property

    Public Property DHContactCSlLengthID() As Guid
        Get
            Return _DHContactCSlLengthID
        End Get
        Set(ByVal value As Guid)
            _DHContactCSlLengthID = value
        End Set
    End Property

    Public Property DHContactCSlCPInnerID() As Guid
        Get
            Return _DHContactCSlCPInnerID
        End Get
        Set(ByVal value As Guid)
            _DHContactCSlCPInnerID = value
        End Set
    End Property

    Public Property DHContactCSlCPOuterID() As Guid
        Get
            Return _DHContactCSlCPOuterID
        End Get
        Set(ByVal value As Guid)
            _DHContactCSlCPOuterID = value
        End Set
    End Property

    Public Property DHContactCSl1ID() As Guid
        Get
            ' DHContactCSl1ID is independent of DHContactCSm1ID. The two first sections can name
            ' different objects or the same one.
            Return _DHContactCSl1ID
        End Get
        Set(ByVal value As Guid)
            _DHContactCSl1ID = value
        End Set
    End Property

    Public Property DHContactCSl2ID() As Guid
        Get
            Return _DHContactCSl2ID
        End Get
        Set(ByVal value As Guid)
            _DHContactCSl2ID = value
        End Set
    End Property

    Public Property DHContactCSl3ID() As Guid
        Get
            Return _DHContactCSl3ID
        End Get
        Set(ByVal value As Guid)
            _DHContactCSl3ID = value
        End Set
    End Property

    Public Property DHCSmAngleID() As Guid
        Get
            ' DHCSm names differ from DHContactCSm names only by the word Contact. The two groups
            ' have identical layouts and types, so using one name where the other was meant
            ' compiles and points at a different object.
            Return _DHCSmAngleID
        End Get
        Set(ByVal value As Guid)
            _DHCSmAngleID = value
        End Set
    End Property

    Public Property DHCSmHeightID() As Guid
        Get
            Return _DHCSmHeightID
        End Get
        Set(ByVal value As Guid)
            _DHCSmHeightID = value
        End Set
    End Property

    Public Property DHCSmLengthID() As Guid
        Get
            Return _DHCSmLengthID
        End Get
        Set(ByVal value As Guid)
            _DHCSmLengthID = value
        End Set
    End Property

    Public Property DHCSmCPInnerID() As Guid
        Get
            Return _DHCSmCPInnerID
        End Get
        Set(ByVal value As Guid)
            _DHCSmCPInnerID = value
        End Set
    End Property

    Public Property DHCSmCPOuterID() As Guid
        Get
            Return _DHCSmCPOuterID
        End Get
        Set(ByVal value As Guid)
            _DHCSmCPOuterID = value
        End Set
    End Property

    Public Property DHCSm1ID() As Guid
        Get
            Return _DHCSm1ID
        End Get
        Set(ByVal value As Guid)
            _DHCSm1ID = value
        End Set
    End Property

    Public Property DHCSm2ID() As Guid
        Get
            Return _DHCSm2ID
        End Get
        Set(ByVal value As Guid)
            _DHCSm2ID = value
        End Set
    End Property

    Public Property DHCSm3ID() As Guid
        Get
            Return _DHCSm3ID
        End Get
        Set(ByVal value As Guid)
            _DHCSm3ID = value
        End Set
    End Property

    Public Property DHCSlAngleID() As Guid
        Get
            ' The H l-set without the word Contact starts here. It again has eight IDs, making
            ' four eight-ID groups for H besides its profile.
            Return _DHCSlAngleID
        End Get
        Set(ByVal value As Guid)
            _DHCSlAngleID = value
        End Set
    End Property

    Public Property DHCSlHeightID() As Guid
        Get
            Return _DHCSlHeightID
        End Get
        Set(ByVal value As Guid)
            _DHCSlHeightID = value
        End Set
    End Property

    Public Property DHCSlLengthID() As Guid
        Get
            Return _DHCSlLengthID
        End Get
        Set(ByVal value As Guid)
            _DHCSlLengthID = value
        End Set
    End Property

    Public Property DHCSlCPInnerID() As Guid
        Get
            Return _DHCSlCPInnerID
        End Get
        Set(ByVal value As Guid)
            _DHCSlCPInnerID = value
        End Set
    End Property

    Public Property DHCSlCPOuterID() As Guid
        Get
            Return _DHCSlCPOuterID
        End Get
        Set(ByVal value As Guid)
            _DHCSlCPOuterID = value
        End Set
    End Property

    Public Property DHCSl1ID() As Guid
        Get
            Return _DHCSl1ID
        End Get
        Set(ByVal value As Guid)
            _DHCSl1ID = value
        End Set
    End Property

    Public Property DHCSl2ID() As Guid
        Get
            Return _DHCSl2ID
        End Get
        Set(ByVal value As Guid)
            _DHCSl2ID = value
        End Set
    End Property

    Public Property DHCSl3ID() As Guid
        Get
            Return _DHCSl3ID
        End Get
        Set(ByVal value As Guid)
            _DHCSl3ID = value
        End Set
    End Property

    Public Property DA1CSmAngleID() As Guid
        Get
            ' The A1 m-set holds 11 IDs. Angle, height, length, inner, outer, normal and tangent
            ' make seven, and sections 1 to 4 make four more.
            Return _DA1CSmAngleID
        End Get
        Set(ByVal value As Guid)
            _DA1CSmAngleID = value
        End Set
    End Property

    Public Property DA1CSmHeightID() As Guid
        Get
            Return _DA1CSmHeightID
        End Get
        Set(ByVal value As Guid)
            _DA1CSmHeightID = value
        End Set
    End Property

    Public Property DA1CSmLengthID() As Guid
        Get
            Return _DA1CSmLengthID
        End Get
        Set(ByVal value As Guid)
            _DA1CSmLengthID = value
        End Set
    End Property

    Public Property DA1CSmCPInnerID() As Guid
        Get
            Return _DA1CSmCPInnerID
        End Get
        Set(ByVal value As Guid)
            _DA1CSmCPInnerID = value
        End Set
    End Property

    Public Property DA1CSmCPOuterID() As Guid
        Get
            Return _DA1CSmCPOuterID
        End Get
        Set(ByVal value As Guid)
            _DA1CSmCPOuterID = value
        End Set
    End Property

    ''' <summary>
    ''' The A1 m-set adds normal and tangent control points and has four sections. Its l-set at 938
    ''' has neither of those points and only three sections. Code that treats both sides of A1 in
    ''' parallel has to allow for the differing counts.
    ''' </summary>
    Public Property DA1CSmCPNormalID() As Guid
        Get
            Return _DA1CSmCPNormalID
        End Get
        Set(ByVal value As Guid)
            _DA1CSmCPNormalID = value
        End Set
    End Property

    Public Property DA1CSmCPTangentID() As Guid
        Get
            Return _DA1CSmCPTangentID
        End Get
        Set(ByVal value As Guid)
            _DA1CSmCPTangentID = value
        End Set
    End Property

    Public Property DA1CSm1ID() As Guid
        Get
            Return _DA1CSm1ID
        End Get
        Set(ByVal value As Guid)
            _DA1CSm1ID = value
        End Set
    End Property

    Public Property DA1CSm2ID() As Guid
        Get
            Return _DA1CSm2ID
        End Get
        Set(ByVal value As Guid)
            _DA1CSm2ID = value
        End Set
    End Property

    Public Property DA1CSm3ID() As Guid
        Get
            Return _DA1CSm3ID
        End Get
        Set(ByVal value As Guid)
            _DA1CSm3ID = value
        End Set
    End Property

    Public Property DA1CSm4ID() As Guid
        Get
            ' Section 4 exists only on the m side of A1. A loop from 1 to 4 over both A1 sets
            ' would find no DA1CSl4ID.
            Return _DA1CSm4ID
        End Get
        Set(ByVal value As Guid)
            _DA1CSm4ID = value
        End Set
    End Property

    ''' <summary>
    ''' Unlike the A1 m-set above, this l-set has no normal or tangent control point and stops at
    ''' section 3.
    ''' </summary>
    Public Property DA1CSlAngleID() As Guid
        Get
            Return _DA1CSlAngleID
        End Get
        Set(ByVal value As Guid)
            ' The A1 l-set has 8 IDs: five leading ones plus sections 1 to 3. That is three fewer
            ' than the 11 IDs of its m-set.
            _DA1CSlAngleID = value
        End Set
    End Property

    Public Property DA1CSlHeightID() As Guid
        Get
            Return _DA1CSlHeightID
        End Get
        Set(ByVal value As Guid)
            _DA1CSlHeightID = value
        End Set
    End Property

    Public Property DA1CSlLengthID() As Guid
        Get
            Return _DA1CSlLengthID
        End Get
        Set(ByVal value As Guid)
            _DA1CSlLengthID = value
        End Set
    End Property

    Public Property DA1CSlCPInnerID() As Guid
        Get
            Return _DA1CSlCPInnerID
        End Get
        Set(ByVal value As Guid)
            _DA1CSlCPInnerID = value
        End Set
    End Property

    Public Property DA1CSlCPOuterID() As Guid
        Get
            Return _DA1CSlCPOuterID
        End Get
        Set(ByVal value As Guid)
            _DA1CSlCPOuterID = value
        End Set
    End Property

    Public Property DA1CSl1ID() As Guid
        Get
            Return _DA1CSl1ID
        End Get
        Set(ByVal value As Guid)
            _DA1CSl1ID = value
        End Set
    End Property

    Public Property DA1CSl2ID() As Guid
        Get
            Return _DA1CSl2ID
        End Get
        Set(ByVal value As Guid)
            _DA1CSl2ID = value
        End Set
    End Property

    Public Property DA1CSl3ID() As Guid
        Get
            Return _DA1CSl3ID
        End Get
        Set(ByVal value As Guid)
            _DA1CSl3ID = value
        End Set
    End Property

    Public Property DA2CSmAngleID() As Guid
        Get
            ' The A2 m-set holds 12 IDs, as many as A3's m-set and more than any other set here.
            ' Angle, height, length, inner, outer, middle, normal and tangent make eight, and
            ' sections 1 to 4 make four more.
            Return _DA2CSmAngleID
        End Get
        Set(ByVal value As Guid)
            _DA2CSmAngleID = value
        End Set
    End Property

    Public Property DA2CSmHeightID() As Guid
        Get
            Return _DA2CSmHeightID
        End Get
        Set(ByVal value As Guid)
            _DA2CSmHeightID = value
        End Set
    End Property

    Public Property DA2CSmLengthID() As Guid
        Get
            Return _DA2CSmLengthID
        End Get
        Set(ByVal value As Guid)
            _DA2CSmLengthID = value
        End Set
    End Property

    Public Property DA2CSmCPInnerID() As Guid
        Get
            Return _DA2CSmCPInnerID
        End Get
        Set(ByVal value As Guid)
            _DA2CSmCPInnerID = value
        End Set
    End Property

    Public Property DA2CSmCPOuterID() As Guid
        Get
            Return _DA2CSmCPOuterID
        End Get
        Set(ByVal value As Guid)
            _DA2CSmCPOuterID = value
        End Set
    End Property

    ''' <summary>
    ''' The A2 m-set has a middle control point that appears in no l-set and not in A1, Ml or Mm.
    ''' Only A3's m-set at 1262 also has one.
    ''' </summary>
    Public Property DA2CSmCPMiddleID() As Guid
        Get
            Return _DA2CSmCPMiddleID
        End Get
        Set(ByVal value As Guid)
            _DA2CSmCPMiddleID = value
        End Set
    End Property

    Public Property DA2CSmCPNormalID() As Guid
        Get
            ' In A2's m-set the normal and tangent IDs follow the middle one. In sets without a
            ' middle point, such as A1's m-set, they follow the outer point directly.
            Return _DA2CSmCPNormalID
        End Get
        Set(ByVal value As Guid)
            _DA2CSmCPNormalID = value
        End Set
    End Property

    Public Property DA2CSmCPTangentID() As Guid
        Get
            Return _DA2CSmCPTangentID
        End Get
        Set(ByVal value As Guid)
            _DA2CSmCPTangentID = value
        End Set
    End Property

    Public Property DA2CSm1ID() As Guid
        Get
            Return _DA2CSm1ID
        End Get
        Set(ByVal value As Guid)
            _DA2CSm1ID = value
        End Set
    End Property

    Public Property DA2CSm2ID() As Guid
        Get
            Return _DA2CSm2ID
        End Get
        Set(ByVal value As Guid)
            _DA2CSm2ID = value
        End Set
    End Property

    Public Property DA2CSm3ID() As Guid
        Get
            Return _DA2CSm3ID
        End Get
        Set(ByVal value As Guid)
            _DA2CSm3ID = value
        End Set
    End Property

    Public Property DA2CSm4ID() As Guid
        Get
            ' DA2CSm4ID is the fourth A2 m section. Unlike A1, A2 has a section 4 on both its m
            ' and l sides.
            Return _DA2CSm4ID
        End Get
        Set(ByVal value As Guid)
            _DA2CSm4ID = value
        End Set
    End Property

    Public Property DA2CSlAngleID() As Guid
        Get
            ' The A2 l-set has 11 IDs, one fewer than its m-set, because it lacks only the middle
            ' point.
            Return _DA2CSlAngleID
        End Get
        Set(ByVal value As Guid)
            _DA2CSlAngleID = value
        End Set
    End Property

    Public Property DA2CSlHeightID() As Guid
        Get
            Return _DA2CSlHeightID
        End Get
        Set(ByVal value As Guid)
            _DA2CSlHeightID = value
        End Set
    End Property

    Public Property DA2CSlLengthID() As Guid
        Get
            Return _DA2CSlLengthID
        End Get
        Set(ByVal value As Guid)
            _DA2CSlLengthID = value
        End Set
    End Property

    Public Property DA2CSlCPInnerID() As Guid
        Get
            Return _DA2CSlCPInnerID
        End Get
        Set(ByVal value As Guid)
            _DA2CSlCPInnerID = value
        End Set
    End Property

    Public Property DA2CSlCPOuterID() As Guid
        Get
            Return _DA2CSlCPOuterID
        End Get
        Set(ByVal value As Guid)
            _DA2CSlCPOuterID = value
        End Set
    End Property

    ''' <summary>
    ''' Unlike the A1 l-set, the A2 l-set carries normal and tangent points and a fourth section,
    ''' matching its m-set apart from the middle point.
    ''' </summary>
    Public Property DA2CSlCPNormalID() As Guid
        Get
            Return _DA2CSlCPNormalID
        End Get
        Set(ByVal value As Guid)
            _DA2CSlCPNormalID = value
        End Set
    End Property

    Public Property DA2CSlCPTangentID() As Guid
        Get
            Return _DA2CSlCPTangentID
        End Get
        Set(ByVal value As Guid)
            _DA2CSlCPTangentID = value
        End Set
    End Property

    Public Property DA2CSl1ID() As Guid
        Get
            Return _DA2CSl1ID
        End Get
        Set(ByVal value As Guid)
            _DA2CSl1ID = value
        End Set
    End Property

    Public Property DA2CSl2ID() As Guid
        Get
            Return _DA2CSl2ID
        End Get
        Set(ByVal value As Guid)
            _DA2CSl2ID = value
        End Set
    End Property

    Public Property DA2CSl3ID() As Guid
        Get
            Return _DA2CSl3ID
        End Get
        Set(ByVal value As Guid)
            _DA2CSl3ID = value
        End Set
    End Property

    Public Property DA2CSl4ID() As Guid
        Get
            ' DA2CSl4ID ends the A2 group. With the m side, A2 holds 12 + 11 = 23 IDs.
            Return _DA2CSl4ID
        End Get
        Set(ByVal value As Guid)
            _DA2CSl4ID = value
        End Set
    End Property

    Public Property DA3CSmAngleID() As Guid
        Get
            ' A3 repeats the A2 layout exactly, with 12 IDs on the m side and 11 on the l side.
            Return _DA3CSmAngleID
        End Get
        Set(ByVal value As Guid)
            _DA3CSmAngleID = value
        End Set
    End Property

    Public Property DA3CSmHeightID() As Guid
        Get
            Return _DA3CSmHeightID
        End Get
        Set(ByVal value As Guid)
            _DA3CSmHeightID = value
        End Set
    End Property

    Public Property DA3CSmLengthID() As Guid
        Get
            Return _DA3CSmLengthID
        End Get
        Set(ByVal value As Guid)
            _DA3CSmLengthID = value
        End Set
    End Property

    Public Property DA3CSmCPInnerID() As Guid
        Get
            Return _DA3CSmCPInnerID
        End Get
        Set(ByVal value As Guid)
            _DA3CSmCPInnerID = value
        End Set
    End Property

    Public Property DA3CSmCPOuterID() As Guid
        Get
            Return _DA3CSmCPOuterID
        End Get
        Set(ByVal value As Guid)
            _DA3CSmCPOuterID = value
        End Set
    End Property

    ''' <summary>
    ''' Like A2, the A3 m-set carries a middle control point in addition to the normal and tangent
    ''' points.
    ''' </summary>
    Public Property DA3CSmCPMiddleID() As Guid
        Get
            Return _DA3CSmCPMiddleID
        End Get
        Set(ByVal value As Guid)
            ' The A3 middle point ID is stored apart from A2's. Setting one leaves the other
            ' unchanged.
            _DA3CSmCPMiddleID = value
        End Set
    End Property

    Public Property DA3CSmCPNormalID() As Guid
        Get
            Return _DA3CSmCPNormalID
        End Get
        Set(ByVal value As Guid)
            _DA3CSmCPNormalID = value
        End Set
    End Property

    Public Property DA3CSmCPTangentID() As Guid
        Get
            Return _DA3CSmCPTangentID
        End Get
        Set(ByVal value As Guid)
            _DA3CSmCPTangentID = value
        End Set
    End Property

    Public Property DA3CSm1ID() As Guid
        Get
            Return _DA3CSm1ID
        End Get
        Set(ByVal value As Guid)
            _DA3CSm1ID = value
        End Set
    End Property

    Public Property DA3CSm2ID() As Guid
        Get
            Return _DA3CSm2ID
        End Get
        Set(ByVal value As Guid)
            _DA3CSm2ID = value
        End Set
    End Property

    Public Property DA3CSm3ID() As Guid
        Get
            Return _DA3CSm3ID
        End Get
        Set(ByVal value As Guid)
            _DA3CSm3ID = value
        End Set
    End Property

    Public Property DA3CSm4ID() As Guid
        Get
            Return _DA3CSm4ID
        End Get
        Set(ByVal value As Guid)
            _DA3CSm4ID = value
        End Set
    End Property

    Public Property DA3CSlAngleID() As Guid
        Get
            Return _DA3CSlAngleID
        End Get
        Set(ByVal value As Guid)
            _DA3CSlAngleID = value
        End Set
    End Property

    Public Property DA3CSlHeightID() As Guid
        Get
            Return _DA3CSlHeightID
        End Get
        Set(ByVal value As Guid)
            _DA3CSlHeightID = value
        End Set
    End Property

    Public Property DA3CSlLengthID() As Guid
        Get
            Return _DA3CSlLengthID
        End Get
        Set(ByVal value As Guid)
            _DA3CSlLengthID = value
        End Set
    End Property

    Public Property DA3CSlCPInnerID() As Guid
        Get
            Return _DA3CSlCPInnerID
        End Get
        Set(ByVal value As Guid)
            _DA3CSlCPInnerID = value
        End Set
    End Property

    Public Property DA3CSlCPOuterID() As Guid
        Get
            Return _DA3CSlCPOuterID
        End Get
        Set(ByVal value As Guid)
            _DA3CSlCPOuterID = value
        End Set
    End Property

    ''' <summary>
    ''' The A3 l-set matches the A2 l-set in shape: normal and tangent points, and sections 1 to 4.
    ''' </summary>
    Public Property DA3CSlCPNormalID() As Guid
        Get
            Return _DA3CSlCPNormalID
        End Get
        Set(ByVal value As Guid)
            ' The A3 l normal point is written only through this setter. No other property of the
            ' A3 l-set refers to it.
            _DA3CSlCPNormalID = value
        End Set
    End Property

    Public Property DA3CSlCPTangentID() As Guid
        Get
            Return _DA3CSlCPTangentID
        End Get
        Set(ByVal value As Guid)
            _DA3CSlCPTangentID = value
        End Set
    End Property

    Public Property DA3CSl1ID() As Guid
        Get
            Return _DA3CSl1ID
        End Get
        Set(ByVal value As Guid)
            _DA3CSl1ID = value
        End Set
    End Property

    Public Property DA3CSl2ID() As Guid
        Get
            Return _DA3CSl2ID
        End Get
        Set(ByVal value As Guid)
            _DA3CSl2ID = value
        End Set
    End Property

    Public Property DA3CSl3ID() As Guid
        Get
            Return _DA3CSl3ID
        End Get
        Set(ByVal value As Guid)
            _DA3CSl3ID = value
        End Set
    End Property

    Public Property DA3CSl4ID() As Guid
        Get
            Return _DA3CSl4ID
        End Get
        Set(ByVal value As Guid)
            _DA3CSl4ID = value
        End Set
    End Property

    Public Property DMlCSmAngleID() As Guid
        Get
            ' Ml's m-set has 11 IDs, the same count as A1's m-set. It has seven leading IDs
            ' without a middle point, plus sections 1 to 4.
            Return _DMlCSmAngleID
        End Get
        Set(ByVal value As Guid)
            _DMlCSmAngleID = value
        End Set
    End Property

    Public Property DMlCSmHeightID() As Guid
        Get
            Return _DMlCSmHeightID
        End Get
        Set(ByVal value As Guid)
            _DMlCSmHeightID = value
        End Set
    End Property

    Public Property DMlCSmLengthID() As Guid
        Get
            Return _DMlCSmLengthID
        End Get
        Set(ByVal value As Guid)
            _DMlCSmLengthID = value
        End Set
    End Property

    Public Property DMlCSmCPInnerID() As Guid
        Get
            Return _DMlCSmCPInnerID
        End Get
        Set(ByVal value As Guid)
            _DMlCSmCPInnerID = value
        End Set
    End Property

    Public Property DMlCSmCPOuterID() As Guid
        Get
            Return _DMlCSmCPOuterID
        End Get
        Set(ByVal value As Guid)
            _DMlCSmCPOuterID = value
        End Set
    End Property

    ''' <summary>
    ''' The Ml and Mm sets, both m and l, each carry normal and tangent points and four sections.
    ''' None of them has a middle control point.
    ''' </summary>
    Public Property DMlCSmCPNormalID() As Guid
        Get
            Return _DMlCSmCPNormalID
        End Get
        Set(ByVal value As Guid)
            _DMlCSmCPNormalID = value
        End Set
    End Property

    Public Property DMlCSmCPTangentID() As Guid
        Get
            Return _DMlCSmCPTangentID
        End Get
        Set(ByVal value As Guid)
            _DMlCSmCPTangentID = value
        End Set
    End Property

    Public Property DMlCSm1ID() As Guid
        Get
            Return _DMlCSm1ID
        End Get
        Set(ByVal value As Guid)
            _DMlCSm1ID = value
        End Set
    End Property

    Public Property DMlCSm2ID() As Guid
        Get
            Return _DMlCSm2ID
        End Get
        Set(ByVal value As Guid)
            _DMlCSm2ID = value
        End Set
    End Property

    Public Property DMlCSm3ID() As Guid
        Get
            Return _DMlCSm3ID
        End Get
        Set(ByVal value As Guid)
            _DMlCSm3ID = value
        End Set
    End Property

    Public Property DMlCSm4ID() As Guid
        Get
            Return _DMlCSm4ID
        End Get
        Set(ByVal value As Guid)
            _DMlCSm4ID = value
        End Set
    End Property

    Public Property DMlCSlAngleID() As Guid
        Get
            ' The Ml l-set also has 11 IDs, whereas A1's l-set drops to 8. Ml has the same layout
            ' in both its sets.
            Return _DMlCSlAngleID
        End Get
        Set(ByVal value As Guid)
            _DMlCSlAngleID = value
        End Set
    End Property

    Public Property DMlCSlHeightID() As Guid
        Get
            Return _DMlCSlHeightID
        End Get
        Set(ByVal value As Guid)
            _DMlCSlHeightID = value
        End Set
    End Property

    Public Property DMlCSlLengthID() As Guid
        Get
            Return _DMlCSlLengthID
        End Get
        Set(ByVal value As Guid)
            _DMlCSlLengthID = value
        End Set
    End Property

    Public Property DMlCSlCPInnerID() As Guid
        Get
            Return _DMlCSlCPInnerID
        End Get
        Set(ByVal value As Guid)
            _DMlCSlCPInnerID = value
        End Set
    End Property

    Public Property DMlCSlCPOuterID() As Guid
        Get
            Return _DMlCSlCPOuterID
        End Get
        Set(ByVal value As Guid)
            _DMlCSlCPOuterID = value
        End Set
    End Property

    Public Property DMlCSlCPNormalID() As Guid
        Get
            Return _DMlCSlCPNormalID
        End Get
        Set(ByVal value As Guid)
            _DMlCSlCPNormalID = value
        End Set
    End Property

    Public Property DMlCSlCPTangentID() As Guid
        Get
            Return _DMlCSlCPTangentID
        End Get
        Set(ByVal value As Guid)
            _DMlCSlCPTangentID = value
        End Set
    End Property

    Public Property DMlCSl1ID() As Guid
        Get
            Return _DMlCSl1ID
        End Get
        Set(ByVal value As Guid)
            _DMlCSl1ID = value
        End Set
    End Property

    Public Property DMlCSl2ID() As Guid
        Get
            Return _DMlCSl2ID
        End Get
        Set(ByVal value As Guid)
            _DMlCSl2ID = value
        End Set
    End Property

    Public Property DMlCSl3ID() As Guid
        Get
            Return _DMlCSl3ID
        End Get
        Set(ByVal value As Guid)
            _DMlCSl3ID = value
        End Set
    End Property

    Public Property DMlCSl4ID() As Guid
        Get
            Return _DMlCSl4ID
        End Get
        Set(ByVal value As Guid)
            _DMlCSl4ID = value
        End Set
    End Property

    Public Property DMmCSmAngleID() As Guid
        Get
            ' Mm holds the same 11-plus-11 layout as Ml. The two groups differ only in one letter,
            ' which is easy to misread in names such as DMmCSm1ID and DMlCSm1ID.
            Return _DMmCSmAngleID
        End Get
        Set(ByVal value As Guid)
            _DMmCSmAngleID = value
        End Set
    End Property

    Public Property DMmCSmHeightID() As Guid
        Get
            Return _DMmCSmHeightID
        End Get
        Set(ByVal value As Guid)
            _DMmCSmHeightID = value
        End Set
    End Property

    Public Property DMmCSmLengthID() As Guid
        Get
            Return _DMmCSmLengthID
        End Get
        Set(ByVal value As Guid)
            _DMmCSmLengthID = value
        End Set
    End Property

    Public Property DMmCSmCPInnerID() As Guid
        Get
            Return _DMmCSmCPInnerID
        End Get
        Set(ByVal value As Guid)
            _DMmCSmCPInnerID = value
        End Set
    End Property

    Public Property DMmCSmCPOuterID() As Guid
        Get
            Return _DMmCSmCPOuterID
        End Get
        Set(ByVal value As Guid)
            _DMmCSmCPOuterID = value
        End Set
    End Property

    Public Property DMmCSmCPNormalID() As Guid
        Get
            Return _DMmCSmCPNormalID
        End Get
        Set(ByVal value As Guid)
            _DMmCSmCPNormalID = value
        End Set
    End Property

    Public Property DMmCSmCPTangentID() As Guid
        Get
            Return _DMmCSmCPTangentID
        End Get
        Set(ByVal value As Guid)
            _DMmCSmCPTangentID = value
        End Set
    End Property

    Public Property DMmCSm1ID() As Guid
        Get
            Return _DMmCSm1ID
        End Get
        Set(ByVal value As Guid)
            _DMmCSm1ID = value
        End Set
    End Property

    Public Property DMmCSm2ID() As Guid
        Get
            Return _DMmCSm2ID
        End Get
        Set(ByVal value As Guid)
            _DMmCSm2ID = value
        End Set
    End Property

    Public Property DMmCSm3ID() As Guid
        Get
            Return _DMmCSm3ID
        End Get
        Set(ByVal value As Guid)
            _DMmCSm3ID = value
        End Set
    End Property

    Public Property DMmCSm4ID() As Guid
        Get
            ' DMmCSm4ID is the last m section of Mm. The l side repeats all 11 Mm m IDs with l in
            ' place of m.
            Return _DMmCSm4ID
        End Get
        Set(ByVal value As Guid)
            _DMmCSm4ID = value
        End Set
    End Property

    Public Property DMmCSlAngleID() As Guid
        Get
            Return _DMmCSlAngleID
        End Get
        Set(ByVal value As Guid)
            _DMmCSlAngleID = value
        End Set
    End Property

    Public Property DMmCSlHeightID() As Guid
        Get
            Return _DMmCSlHeightID
        End Get
        Set(ByVal value As Guid)
            _DMmCSlHeightID = value
        End Set
    End Property

    Public Property DMmCSlLengthID() As Guid
        Get
            Return _DMmCSlLengthID
        End Get
        Set(ByVal value As Guid)
            _DMmCSlLengthID = value
        End Set
    End Property

    Public Property DMmCSlCPInnerID() As Guid
        Get
            Return _DMmCSlCPInnerID
        End Get
        Set(ByVal value As Guid)
            _DMmCSlCPInnerID = value
        End Set
    End Property

    Public Property DMmCSlCPOuterID() As Guid
        Get
            Return _DMmCSlCPOuterID
        End Get
        Set(ByVal value As Guid)
            _DMmCSlCPOuterID = value
        End Set
    End Property

    Public Property DMmCSlCPNormalID() As Guid
        Get
            Return _DMmCSlCPNormalID
        End Get
        Set(ByVal value As Guid)
            _DMmCSlCPNormalID = value
        End Set
    End Property

    Public Property DMmCSlCPTangentID() As Guid
        Get
            Return _DMmCSlCPTangentID
        End Get
        Set(ByVal value As Guid)
            _DMmCSlCPTangentID = value
        End Set
    End Property

    Public Property DMmCSl1ID() As Guid
        Get
            Return _DMmCSl1ID
        End Get
        Set(ByVal value As Guid)
            _DMmCSl1ID = value
        End Set
    End Property

    Public Property DMmCSl2ID() As Guid
        Get
            Return _DMmCSl2ID
        End Get
        Set(ByVal value As Guid)
            _DMmCSl2ID = value
        End Set
    End Property

    Public Property DMmCSl3ID() As Guid
        Get
            Return _DMmCSl3ID
        End Get
        Set(ByVal value As Guid)
            _DMmCSl3ID = value
        End Set
    End Property

    Public Property DMmCSl4ID() As Guid
        Get
            ' DMmCSl4ID is the last four-section ID in this region. After it, both T sets stop at
            ' section 3.
            Return _DMmCSl4ID
        End Get
        Set(ByVal value As Guid)
            _DMmCSl4ID = value
        End Set
    End Property

    ''' <summary>
    ''' The T sets return to the shorter layout: angle, height, length, inner and outer points, and
    ''' sections 1 to 3, with no normal, tangent or middle point.
    ''' </summary>
    Public Property DTCSmAngleID() As Guid
        Get
            Return _DTCSmAngleID
        End Get
        Set(ByVal value As Guid)
            ' The T m-set holds 8 IDs: five leading ones plus three sections.
            _DTCSmAngleID = value
        End Set
    End Property

    Public Property DTCSmHeightID() As Guid
        Get
            Return _DTCSmHeightID
        End Get
        Set(ByVal value As Guid)
            _DTCSmHeightID = value
        End Set
    End Property

    Public Property DTCSmLengthID() As Guid
        Get
            Return _DTCSmLengthID
        End Get
        Set(ByVal value As Guid)
            _DTCSmLengthID = value
        End Set
    End Property

    Public Property DTCSmCPInnerID() As Guid
        Get
            Return _DTCSmCPInnerID
        End Get
        Set(ByVal value As Guid)
            _DTCSmCPInnerID = value
        End Set
    End Property

    Public Property DTCSmCPOuterID() As Guid
        Get
            Return _DTCSmCPOuterID
        End Get
        Set(ByVal value As Guid)
            _DTCSmCPOuterID = value
        End Set
    End Property

    Public Property DTCSm1ID() As Guid
        Get
            Return _DTCSm1ID
        End Get
        Set(ByVal value As Guid)
            _DTCSm1ID = value
        End Set
    End Property

    Public Property DTCSm2ID() As Guid
        Get
            Return _DTCSm2ID
        End Get
        Set(ByVal value As Guid)
            _DTCSm2ID = value
        End Set
    End Property

    Public Property DTCSm3ID() As Guid
        Get
            Return _DTCSm3ID
        End Get
        Set(ByVal value As Guid)
            _DTCSm3ID = value
        End Set
    End Property

    ''' <summary>
    ''' The T l-set has the same shape as the T m-set above, ending at section 3.
    ''' </summary>
    Public Property DTCSlAngleID() As Guid
        Get
            Return _DTCSlAngleID
        End Get
        Set(ByVal value As Guid)
            ' The T l angle ID is independent of the T m angle ID and of DTProfileCSAngleID. All
            ' three are separate fields.
            _DTCSlAngleID = value
        End Set
    End Property

    Public Property DTCSlHeightID() As Guid
        Get
            Return _DTCSlHeightID
        End Get
        Set(ByVal value As Guid)
            _DTCSlHeightID = value
        End Set
    End Property

    Public Property DTCSlLengthID() As Guid
        Get
            Return _DTCSlLengthID
        End Get
        Set(ByVal value As Guid)
            _DTCSlLengthID = value
        End Set
    End Property

    Public Property DTCSlCPInnerID() As Guid
        Get
            Return _DTCSlCPInnerID
        End Get
        Set(ByVal value As Guid)
            _DTCSlCPInnerID = value
        End Set
    End Property

    Public Property DTCSlCPOuterID() As Guid
        Get
            Return _DTCSlCPOuterID
        End Get
        Set(ByVal value As Guid)
            _DTCSlCPOuterID = value
        End Set
    End Property

    Public Property DTCSl1ID() As Guid
        Get
            Return _DTCSl1ID
        End Get
        Set(ByVal value As Guid)
            _DTCSl1ID = value
        End Set
    End Property

    Public Property DTCSl2ID() As Guid
        Get
            Return _DTCSl2ID
        End Get
        Set(ByVal value As Guid)
            _DTCSl2ID = value
        End Set
    End Property

    Public Property DTCSl3ID() As Guid
        Get
            ' DTCSl3ID ends the last cross-section group. Every one of the cross-section groups
            ' above is made only of Guid fields, with no dimension object stored among them.
            Return _DTCSl3ID
        End Get
        Set(ByVal value As Guid)
            _DTCSl3ID = value
        End Set
    End Property

    ''' <summary>
    ''' This ID and the DA1CSCenterOffset dimension are stored separately, and neither setter
    ''' updates the other. A caller that replaces the dimension must set this ID as well, or the two
    ''' stop describing the same annotation. The same rule holds for the other center offset pairs
    ''' that follow.
    ''' </summary>
    Public Property DA1CSCenterOffsetID() As Guid
        Get
            Return _DA1CSCenterOffsetID
        End Get
        Set(ByVal value As Guid)
            ' Assigning the ID does not check that it names the object held in DA1CSCenterOffset.
            ' A mismatch goes unnoticed here.
            _DA1CSCenterOffsetID = value
        End Set
    End Property

    Public Property DA2CSCenterOffsetID() As Guid
        Get
            ' DA2CSCenterOffsetID is typed Guid, whereas its partner DA2CSCenterOffset is typed
            ' LinearDimension. A caller restoring both after an undo has to call two setters.
            Return _DA2CSCenterOffsetID
        End Get
        Set(ByVal value As Guid)
            _DA2CSCenterOffsetID = value
        End Set
    End Property

    Public Property DA3CSCenterOffsetID() As Guid
        Get
            Return _DA3CSCenterOffsetID
        End Get
        Set(ByVal value As Guid)
            _DA3CSCenterOffsetID = value
        End Set
    End Property

    Public Property DMlCSCenterOffsetID() As Guid
        Get
            ' The l in DMlCSCenterOffsetID is again a letter. This ID pairs with
            ' DMlCSCenterOffset, not with anything numbered 1.
            Return _DMlCSCenterOffsetID
        End Get
        Set(ByVal value As Guid)
            _DMlCSCenterOffsetID = value
        End Set
    End Property

    Public Property DMmCSCenterOffsetID() As Guid
        Get
            ' DMmCSCenterOffsetID is the fifth of the six center offset IDs. It can hold the same
            ' Guid as DMlCSCenterOffsetID, since duplicates are not checked.
            Return _DMmCSCenterOffsetID
        End Get
        Set(ByVal value As Guid)
            _DMmCSCenterOffsetID = value
        End Set
    End Property

    ''' <summary>
    ''' This is the last of the six center offset IDs. They follow the same section order, A1, A2,
    ''' A3, Ml, Mm and T, as the center offset dimensions at the top of the region.
    ''' </summary>
    Public Property DTCSCenterOffsetID() As Guid
        Get
            Return _DTCSCenterOffsetID
        End Get
        Set(ByVal value As Guid)
            ' Like the other center offset ID setters, this only stores the value and does not
            ' read DTCSCenterOffset.
            _DTCSCenterOffsetID = value
        End Set
    End Property

    ''' <summary>
    ''' This ID is paired with the DGrooveDepth dimension, and the two are set independently.
    ''' Replacing one does not change the other.
    ''' </summary>
    Public Property DGrooveDepthID() As Guid
        Get
            Return _DGrooveDepthID
        End Get
        Set(ByVal value As Guid)
            ' Stored as a plain Guid, the groove depth ID can be read by many threads at once. A
            ' concurrent write still needs a caller-held lock for the reason given for
            ' DArchLengthID.
            _DGrooveDepthID = value
        End Set
    End Property

    ''' <summary>
    ''' This ID is paired with the DMedialGroove1Start dimension, and the two are set independently.
    ''' Replacing one does not change the other.
    ''' </summary>
    Public Property DMedialGroove1StartID() As Guid
        Get
            Return _DMedialGroove1StartID
        End Get
        Set(ByVal value As Guid)
            ' The start ID is kept apart from the medial start dimension. Reading one never reads
            ' or refreshes the other.
            _DMedialGroove1StartID = value
        End Set
    End Property

    ''' <summary>
    ''' Paired with DMedialGroove1Length, which is a RadialDimension, while the start paired above
    ''' is a LinearDimension. The ID is a plain Guid either way, so the type difference shows up
    ''' only on the dimension side.
    ''' </summary>
    Public Property DMedialGroove1LengthID() As Guid
        Get
            Return _DMedialGroove1LengthID
        End Get
        Set(ByVal value As Guid)
            ' Replacing DMedialGroove1Length with a new RadialDimension leaves this ID naming
            ' whatever object it named before.
            _DMedialGroove1LengthID = value
        End Set
    End Property

    ''' <summary>
    ''' DMedialGroove12GapID pairs with the RadialDimension DMedialGroove12Gap. Like the other IDs,
    ''' it is stored apart from its dimension and changes only through its own setter.
    ''' </summary>
    Public Property DMedialGroove12GapID() As Guid
        Get
            Return _DMedialGroove12GapID
        End Get
        Set(ByVal value As Guid)
            ' The gap ID setter stores any Guid, including one already held by
            ' DMedialGroove1LengthID or DMedialGroove1StartID. Duplicates among the groove IDs are
            ' not detected.
            _DMedialGroove12GapID = value
        End Set
    End Property

#End Region

End Class
