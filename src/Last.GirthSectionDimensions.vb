' Holds the curves, linear dimensions and angular dimensions that describe girth cross-sections of
' Last. The sections fall into sets whose field names carry the prefixes DIG, WG, W2G, HG, A1G and
' A2G, and alongside them sit sole-width, sole-arch and one trailing ratio pair. Each property has
' no access modifier, so VB makes it Public. Its getter hands back the stored reference and its
' setter overwrites it, with no validation, copying, disposal, change notification or locking. The
' stored types are RhinoCommon reference types, so a caller shares the very object kept here. No
' call order is enforced, and any property may be read before it has been set.
Partial Public Class Last

    ''' <summary>
    ''' First of the numbered lateral contours stored under the DIG field prefix, which run 2, 3 and
    ''' 4. The getter returns the same Curve instance that was assigned. Transforming that curve in
    ''' place therefore changes what every later reader of this property sees, without any call to
    ''' the setter.
    ''' </summary>
    Property DigitContourLateral2 As Rhino.Geometry.Curve
        Get
            Return _DIGCdls2
        End Get
        Set(value As Rhino.Geometry.Curve)
            _DIGCdls2 = value
        End Set
    End Property
    ''' <summary>
    ''' Assigning here replaces only the reference. The Curve stored before is not disposed by this
    ''' setter, so the code that created it remains responsible for its lifetime.
    ''' </summary>
    Property DigitContourLateral3 As Rhino.Geometry.Curve
        Get
            Return _DIGCdls3
        End Get
        Set(value As Rhino.Geometry.Curve)
            _DIGCdls3 = value
        End Set
    End Property
    ''' <summary>
    ''' Like every setter in this class, this one accepts Nothing and stores it as is. A later read
    ''' then returns Nothing, so drawing or measuring code that walks the 2 to 4 contours should
    ''' test each one first.
    ''' </summary>
    Property DigitContourLateral4 As Rhino.Geometry.Curve
        Get
            Return _DIGCdls4
        End Get
        Set(value As Rhino.Geometry.Curve)
            _DIGCdls4 = value
        End Set
    End Property
    ''' <summary>
    ''' Begins the six LinearDimension slots each section keeps for concave offsets: a
    ''' Lateral/Medial pair, a Vertical pair and a Line pair. The same six-member layout repeats for
    ''' the WG, W2G, HG, A1G and A2G prefixes. A change to one section's set therefore has five
    ''' parallel sets to keep in step.
    ''' </summary>
    Property DIGConcaveOffsetLateral As Rhino.Geometry.LinearDimension
        Get
            Return _DIGConcaveOffsetLateral
        End Get
        Set(value As Rhino.Geometry.LinearDimension)
            _DIGConcaveOffsetLateral = value
        End Set
    End Property
    ''' <summary>
    ''' Medial partner of the lateral offset above. The two properties have separate fields, so
    ''' nothing here keeps them consistent. Setting one leaves the other exactly as it was,
    ''' including Nothing if it was never assigned.
    ''' </summary>
    Property DIGConcaveOffsetMedial As Rhino.Geometry.LinearDimension
        Get
            Return _DIGConcaveOffsetMedial
        End Get
        Set(value As Rhino.Geometry.LinearDimension)
            _DIGConcaveOffsetMedial = value
        End Set
    End Property
    ''' <summary>
    ''' The Vertical variants are separate stored objects, not values derived from the plain
    ''' Lateral/Medial offsets. Replacing DIGConcaveOffsetLateral does not refresh this one, and the
    ''' reverse is also true.
    ''' </summary>
    Property DIGConcaveOffsetLateralVertical As Rhino.Geometry.LinearDimension
        Get
            Return _DIGConcaveOffsetLateralVertical
        End Get
        Set(value As Rhino.Geometry.LinearDimension)
            _DIGConcaveOffsetLateralVertical = value
        End Set
    End Property
    ''' <summary>
    ''' Completes the vertical pair for the DIG set. Readers that compare the medial and lateral
    ''' sides must fetch both properties, because no member here returns them together.
    ''' </summary>
    Property DIGConcaveOffsetMedialVertical As Rhino.Geometry.LinearDimension
        Get
            Return _DIGConcaveOffsetMedialVertical
        End Get
        Set(value As Rhino.Geometry.LinearDimension)
            _DIGConcaveOffsetMedialVertical = value
        End Set
    End Property
    ''' <summary>
    ''' The Line pair closes the six offset slots for DIG. Its field name differs from the property
    ''' name only by the leading underscore, a pattern kept by all six offset members of every
    ''' section.
    ''' </summary>
    Property DIGConcaveOffsetLateralLine As Rhino.Geometry.LinearDimension
        Get
            Return _DIGConcaveOffsetLateralLine
        End Get
        Set(value As Rhino.Geometry.LinearDimension)
            _DIGConcaveOffsetLateralLine = value
        End Set
    End Property
    ''' <summary>
    ''' Last LinearDimension of the DIG offsets. Like the others it is returned by reference, so
    ''' altering the dimension's geometry through the returned object changes the stored annotation
    ''' itself.
    ''' </summary>
    Property DIGConcaveOffsetMedialLine As Rhino.Geometry.LinearDimension
        Get
            Return _DIGConcaveOffsetMedialLine
        End Get
        Set(value As Rhino.Geometry.LinearDimension)
            _DIGConcaveOffsetMedialLine = value
        End Set
    End Property
    ''' <summary>
    ''' An AngularDimension rather than a LinearDimension, so it cannot hold any of the offset
    ''' objects above. This member and DAIGlBottom form an m/l pair, matching the DAWG, DAW2G, DAHG,
    ''' DAA1G and DAA2G bottom pairs further down.
    ''' </summary>
    Property DAIGmBottom As Rhino.Geometry.AngularDimension
        Get
            Return _DAIGmBottom
        End Get
        Set(value As Rhino.Geometry.AngularDimension)
            _DAIGmBottom = value
        End Set
    End Property
    ''' <summary>
    ''' The l partner of DAIGmBottom. It has its own field, so the two angles can be set at
    ''' different times or left as Nothing independently.
    ''' </summary>
    Property DAIGlBottom As Rhino.Geometry.AngularDimension
        Get
            Return _DAIGlBottom
        End Get
        Set(value As Rhino.Geometry.AngularDimension)
            _DAIGlBottom = value
        End Set
    End Property
    ''' <summary>
    ''' Its field name belongs to the waist set even though it follows the DIG members. In every
    ''' section that has them, the two concave-angle properties come just before the quarter ratios.
    ''' DWaist2GirthConcaveAngle* precede the W2G ratios, DHeelGirthConcaveAngle* precede HG, and
    ''' DArch1 and DArch2 precede A1G and A2G.
    ''' </summary>
    Property DWaistGirthConcaveAngleLateral As Rhino.Geometry.AngularDimension
        Get
            Return _DWaistGirthConcaveAngleLateral
        End Get
        Set(value As Rhino.Geometry.AngularDimension)
            _DWaistGirthConcaveAngleLateral = value
        End Set
    End Property
    ''' <summary>
    ''' Medial twin of the waist concave angle above. Both are AngularDimension, so the angle stored
    ''' is whatever the assigned annotation holds; nothing here recomputes it from the contours.
    ''' </summary>
    Property DWaistGirthConcaveAngleMedial As Rhino.Geometry.AngularDimension
        Get
            Return _DWaistGirthConcaveAngleMedial
        End Get
        Set(value As Rhino.Geometry.AngularDimension)
            _DWaistGirthConcaveAngleMedial = value
        End Set
    End Property
    ''' <summary>
    ''' This long property name is backed by _DWGCmQzRatio, while its lateral counterpart keeps the
    ''' short name DWGClQzRatio. The waist set is the one that mixes styles within a base pair. W2G,
    ''' A1G and A2G use short names for both base ratios and long names for their Center1 ones. HG
    ''' uses long names throughout. Searching for only one style therefore finds half a pair.
    ''' </summary>
    Property WaistGirthMedialQuarterRatio As Rhino.Geometry.LinearDimension
        Get
            Return _DWGCmQzRatio
        End Get
        Set(value As Rhino.Geometry.LinearDimension)
            _DWGCmQzRatio = value
        End Set
    End Property
    ''' <summary>
    ''' Each quarter ratio has a Center1 companion in a separate field, here _DWGCmQzRatioC1Cm.
    ''' Assigning one does not touch the other. Code that rebuilds a ratio dimension must set both
    ''' if both are meant to match.
    ''' </summary>
    Property WaistGirthMedialQuarterRatioCenter1 As Rhino.Geometry.LinearDimension
        Get
            Return _DWGCmQzRatioC1Cm
        End Get
        Set(value As Rhino.Geometry.LinearDimension)
            _DWGCmQzRatioC1Cm = value
        End Set
    End Property
    ''' <summary>
    ''' Lateral base ratio for the waist set. Its Center1 companion's field ends in C1Cl, where the
    ''' medial one ends in C1Cm. That suffix is the thing to look for when tracing side-specific
    ''' ratio fields.
    ''' </summary>
    Property DWGClQzRatio As Rhino.Geometry.LinearDimension
        Get
            Return _DWGClQzRatio
        End Get
        Set(value As Rhino.Geometry.LinearDimension)
            _DWGClQzRatio = value
        End Set
    End Property
    ''' <summary>
    ''' Lateral Center1 companion. Its long name mirrors WaistGirthMedialQuarterRatioCenter1, even
    ''' though the base lateral ratio it goes with keeps the short form.
    ''' </summary>
    Property WaistGirthLateralQuarterRatioCenter1 As Rhino.Geometry.LinearDimension
        Get
            Return _DWGClQzRatioC1Cl
        End Get
        Set(value As Rhino.Geometry.LinearDimension)
            _DWGClQzRatioC1Cl = value
        End Set
    End Property
    ''' <summary>
    ''' Opens the four-slot block per side: Inner, Span, AngleTop and AngleNormal, backed by fields
    ''' ending in CPi, CPs, ACPt and ACPn. All four are typed LinearDimension, including the two
    ''' whose names contain Angle. An AngularDimension therefore cannot be assigned to any of them.
    ''' </summary>
    Property WaistGirthMedialSectionInner As Rhino.Geometry.LinearDimension
        Get
            Return _DWGCdmsCPi
        End Get
        Set(value As Rhino.Geometry.LinearDimension)
            _DWGCdmsCPi = value
        End Set
    End Property
    ''' <summary>
    ''' The medial block's fields use the infix Cdms and the lateral block's use Cdls. The contour
    ''' fields of the same section use these infixes too, which ties each side's dimensions to its
    ''' contours by name.
    ''' </summary>
    Property WaistGirthMedialSectionSpan As Rhino.Geometry.LinearDimension
        Get
            Return _DWGCdmsCPs
        End Get
        Set(value As Rhino.Geometry.LinearDimension)
            _DWGCdmsCPs = value
        End Set
    End Property
    ''' <summary>
    ''' Despite the Angle in its name, this slot holds and returns a LinearDimension. Code reading
    ''' it gets linear-dimension members, not an angular one.
    ''' </summary>
    Property WaistGirthMedialSectionAngleTop As Rhino.Geometry.LinearDimension
        Get
            Return _DWGCdmsACPt
        End Get
        Set(value As Rhino.Geometry.LinearDimension)
            _DWGCdmsACPt = value
        End Set
    End Property
    ''' <summary>
    ''' Closes the medial block. Setting it does not change WaistGirthMedialSectionAngleTop, even
    ''' though the two share the ACP part of their field names.
    ''' </summary>
    Property WaistGirthMedialSectionAngleNormal As Rhino.Geometry.LinearDimension
        Get
            Return _DWGCdmsACPn
        End Get
        Set(value As Rhino.Geometry.LinearDimension)
            _DWGCdmsACPn = value
        End Set
    End Property
    ''' <summary>
    ''' Lateral mirror of the medial block above, in the same order. All five sections that have
    ''' these blocks (waist, W2G, heel, arch1 and arch2) keep the Inner, Span, AngleTop, AngleNormal
    ''' order on both sides. Code that handles the two sides together can rely on that position.
    ''' </summary>
    Property WaistGirthLateralSectionInner As Rhino.Geometry.LinearDimension
        Get
            Return _DWGCdlsCPi
        End Get
        Set(value As Rhino.Geometry.LinearDimension)
            _DWGCdlsCPi = value
        End Set
    End Property
    ''' <summary>
    ''' Lateral span slot. Like its medial twin, it is stored and returned as the same
    ''' LinearDimension instance the caller supplied.
    ''' </summary>
    Property WaistGirthLateralSectionSpan As Rhino.Geometry.LinearDimension
        Get
            Return _DWGCdlsCPs
        End Get
        Set(value As Rhino.Geometry.LinearDimension)
            _DWGCdlsCPs = value
        End Set
    End Property
    ''' <summary>
    ''' Lateral counterpart of WaistGirthMedialSectionAngleTop, and likewise a LinearDimension.
    ''' </summary>
    Property WaistGirthLateralSectionAngleTop As Rhino.Geometry.LinearDimension
        Get
            Return _DWGCdlsACPt
        End Get
        Set(value As Rhino.Geometry.LinearDimension)
            _DWGCdlsACPt = value
        End Set
    End Property
    ''' <summary>
    ''' Ends the waist lateral block. The next members switch from section dimensions to sole-width
    ''' dimensions.
    ''' </summary>
    Property WaistGirthLateralSectionAngleNormal As Rhino.Geometry.LinearDimension
        Get
            Return _DWGCdlsACPn
        End Get
        Set(value As Rhino.Geometry.LinearDimension)
            _DWGCdlsACPn = value
        End Set
    End Property
    ''' <summary>
    ''' Sole-width dimensions come as four fields: a medial/lateral pair, each with a Center1
    ''' companion. Both companion fields end in C1Cs, unlike the quarter ratios, whose Center1
    ''' suffix differs by side (C1Cm versus C1Cl).
    ''' </summary>
    Property SoleWidthMedial As Rhino.Geometry.LinearDimension
        Get
            Return _DSWm
        End Get
        Set(value As Rhino.Geometry.LinearDimension)
            _DSWm = value
        End Set
    End Property
    ''' <summary>
    ''' Center1 companion of the medial sole width. It is independent of SoleWidthMedial, so a
    ''' caller that updates the width must also update this one if the two should agree.
    ''' </summary>
    Property SoleWidthMedialCenter1 As Rhino.Geometry.LinearDimension
        Get
            Return _DSWmC1Cs
        End Get
        Set(value As Rhino.Geometry.LinearDimension)
            _DSWmC1Cs = value
        End Set
    End Property
    ''' <summary>
    ''' Lateral sole width. The W2G, A1G and A2G sets repeat this four-member layout under
    ''' SoleWidth2 and SoleArch1/SoleArch2 names.
    ''' </summary>
    Property SoleWidthLateral As Rhino.Geometry.LinearDimension
        Get
            Return _DSWl
        End Get
        Set(value As Rhino.Geometry.LinearDimension)
            _DSWl = value
        End Set
    End Property
    ''' <summary>
    ''' Its field suffix C1Cs is the same as the medial companion's. The side shows only in the m or
    ''' l just before it (_DSWlC1Cs against _DSWmC1Cs).
    ''' </summary>
    Property SoleWidthLateralCenter1 As Rhino.Geometry.LinearDimension
        Get
            Return _DSWlC1Cs
        End Get
        Set(value As Rhino.Geometry.LinearDimension)
            _DSWlC1Cs = value
        End Set
    End Property

    ''' <summary>
    ''' The waist set has Medial and Lateral contours numbered 1 to 4. The heel and first-arch sets
    ''' add Inner contours as well. A helper written for waist contours cannot be reused on those
    ''' sets without accounting for the extra members.
    ''' </summary>
    Property WaistGirthMedialContour1 As Rhino.Geometry.Curve
        Get
            Return _DWGCdms1
        End Get
        Set(value As Rhino.Geometry.Curve)
            _DWGCdms1 = value
        End Set
    End Property
    ''' <summary>
    ''' The Curve stored here is the same instance the caller passed in. If that caller later
    ''' disposes it, this getter still returns the same reference to the disposed object.
    ''' </summary>
    Property WaistGirthMedialContour2 As Rhino.Geometry.Curve
        Get
            Return _DWGCdms2
        End Get
        Set(value As Rhino.Geometry.Curve)
            _DWGCdms2 = value
        End Set
    End Property
    ''' <summary>
    ''' Third medial waist contour. No member ties the numbered contours together, so each can be
    ''' replaced or left as Nothing on its own.
    ''' </summary>
    Property WaistGirthMedialContour3 As Rhino.Geometry.Curve
        Get
            Return _DWGCdms3
        End Get
        Set(value As Rhino.Geometry.Curve)
            _DWGCdms3 = value
        End Set
    End Property
    ''' <summary>
    ''' Highest-numbered medial waist contour. A loop over 1 to 4 covers the medial side, and the
    ''' lateral side uses the same range.
    ''' </summary>
    Property WaistGirthMedialContour4 As Rhino.Geometry.Curve
        Get
            Return _DWGCdms4
        End Get
        Set(value As Rhino.Geometry.Curve)
            _DWGCdms4 = value
        End Set
    End Property
    ''' <summary>
    ''' Lateral waist contours follow the same 1 to 4 numbering. Their fields use the Cdls infix
    ''' shared with the lateral section dimensions above.
    ''' </summary>
    Property WaistGirthLateralContour1 As Rhino.Geometry.Curve
        Get
            Return _DWGCdls1
        End Get
        Set(value As Rhino.Geometry.Curve)
            _DWGCdls1 = value
        End Set
    End Property
    ''' <summary>
    ''' Second lateral waist contour, returned by reference without copying.
    ''' </summary>
    Property WaistGirthLateralContour2 As Rhino.Geometry.Curve
        Get
            Return _DWGCdls2
        End Get
        Set(value As Rhino.Geometry.Curve)
            _DWGCdls2 = value
        End Set
    End Property
    ''' <summary>
    ''' Third lateral waist contour. Replacing it leaves the other three lateral curves and all four
    ''' medial ones untouched.
    ''' </summary>
    Property WaistGirthLateralContour3 As Rhino.Geometry.Curve
        Get
            Return _DWGCdls3
        End Get
        Set(value As Rhino.Geometry.Curve)
            _DWGCdls3 = value
        End Set
    End Property
    ''' <summary>
    ''' Last of the lateral waist contours. The waist concave offsets come next.
    ''' </summary>
    Property WaistGirthLateralContour4 As Rhino.Geometry.Curve
        Get
            Return _DWGCdls4
        End Get
        Set(value As Rhino.Geometry.Curve)
            _DWGCdls4 = value
        End Set
    End Property
    ''' <summary>
    ''' Waist counterpart of the six DIG concave offsets. The field names differ only by section
    ''' prefix. A rename across sections should keep that prefix-plus-suffix pattern, because it is
    ''' the only link between the parallel sets.
    ''' </summary>
    Property DWGConcaveOffsetLateral As Rhino.Geometry.LinearDimension
        Get
            Return _DWGConcaveOffsetLateral
        End Get
        Set(value As Rhino.Geometry.LinearDimension)
            _DWGConcaveOffsetLateral = value
        End Set
    End Property
    ''' <summary>
    ''' Medial waist offset. It is independent of DWGConcaveOffsetLateral, so the two sides can hold
    ''' dimensions built at different times.
    ''' </summary>
    Property DWGConcaveOffsetMedial As Rhino.Geometry.LinearDimension
        Get
            Return _DWGConcaveOffsetMedial
        End Get
        Set(value As Rhino.Geometry.LinearDimension)
            _DWGConcaveOffsetMedial = value
        End Set
    End Property
    ''' <summary>
    ''' Vertical lateral waist offset, stored separately from the plain lateral offset.
    ''' </summary>
    Property DWGConcaveOffsetLateralVertical As Rhino.Geometry.LinearDimension
        Get
            Return _DWGConcaveOffsetLateralVertical
        End Get
        Set(value As Rhino.Geometry.LinearDimension)
            _DWGConcaveOffsetLateralVertical = value
        End Set
    End Property
    ''' <summary>
    ''' Vertical medial waist offset. Reading it before it is assigned gives back Nothing or
    ''' whatever the field last held.
    ''' </summary>
    Property DWGConcaveOffsetMedialVertical As Rhino.Geometry.LinearDimension
        Get
            Return _DWGConcaveOffsetMedialVertical
        End Get
        Set(value As Rhino.Geometry.LinearDimension)
            _DWGConcaveOffsetMedialVertical = value
        End Set
    End Property
    ''' <summary>
    ''' First of the waist Line pair, returned as the stored instance.
    ''' </summary>
    Property DWGConcaveOffsetLateralLine As Rhino.Geometry.LinearDimension
        Get
            Return _DWGConcaveOffsetLateralLine
        End Get
        Set(value As Rhino.Geometry.LinearDimension)
            _DWGConcaveOffsetLateralLine = value
        End Set
    End Property
    ''' <summary>
    ''' Closes the waist offset slots. The angular bottom pair follows.
    ''' </summary>
    Property DWGConcaveOffsetMedialLine As Rhino.Geometry.LinearDimension
        Get
            Return _DWGConcaveOffsetMedialLine
        End Get
        Set(value As Rhino.Geometry.LinearDimension)
            _DWGConcaveOffsetMedialLine = value
        End Set
    End Property
    ''' <summary>
    ''' Waist m/l bottom angle, an AngularDimension like the DIG bottom pair. It cannot hold a
    ''' LinearDimension from the offset slots.
    ''' </summary>
    Property DAWGmBottom As Rhino.Geometry.AngularDimension
        Get
            Return _DAWGmBottom
        End Get
        Set(value As Rhino.Geometry.AngularDimension)
            _DAWGmBottom = value
        End Set
    End Property
    ''' <summary>
    ''' l side of the waist bottom pair, with its own field.
    ''' </summary>
    Property DAWGlBottom As Rhino.Geometry.AngularDimension
        Get
            Return _DAWGlBottom
        End Get
        Set(value As Rhino.Geometry.AngularDimension)
            _DAWGlBottom = value
        End Set
    End Property
    ''' <summary>
    ''' Concave angle for the W2G set, placed ahead of its quarter ratios in the same way as the
    ''' waist set's angles.
    ''' </summary>
    Property DWaist2GirthConcaveAngleLateral As Rhino.Geometry.AngularDimension
        Get
            Return _DWaist2GirthConcaveAngleLateral
        End Get
        Set(value As Rhino.Geometry.AngularDimension)
            _DWaist2GirthConcaveAngleLateral = value
        End Set
    End Property
    ''' <summary>
    ''' Medial W2G concave angle. Setting it does not affect the lateral one above.
    ''' </summary>
    Property DWaist2GirthConcaveAngleMedial As Rhino.Geometry.AngularDimension
        Get
            Return _DWaist2GirthConcaveAngleMedial
        End Get
        Set(value As Rhino.Geometry.AngularDimension)
            _DWaist2GirthConcaveAngleMedial = value
        End Set
    End Property

    ''' <summary>
    ''' In the W2G set, both base ratios keep short names (DW2GCmQzRatio and DW2GClQzRatio) while
    ''' their Center1 companions use long names. Look for both forms when finding a pair.
    ''' </summary>
    Property DW2GCmQzRatio As Rhino.Geometry.LinearDimension
        Get
            Return _DW2GCmQzRatio
        End Get
        Set(value As Rhino.Geometry.LinearDimension)
            _DW2GCmQzRatio = value
        End Set
    End Property
    ''' <summary>
    ''' Medial Center1 companion for W2G, backed by _DW2GCmQzRatioC1Cm. It keeps the C1Cm suffix
    ''' used by the waist set.
    ''' </summary>
    Property Waist2GirthMedialQuarterRatioCenter1 As Rhino.Geometry.LinearDimension
        Get
            Return _DW2GCmQzRatioC1Cm
        End Get
        Set(value As Rhino.Geometry.LinearDimension)
            _DW2GCmQzRatioC1Cm = value
        End Set
    End Property
    ''' <summary>
    ''' Short-named lateral base ratio for W2G.
    ''' </summary>
    Property DW2GClQzRatio As Rhino.Geometry.LinearDimension
        Get
            Return _DW2GClQzRatio
        End Get
        Set(value As Rhino.Geometry.LinearDimension)
            _DW2GClQzRatio = value
        End Set
    End Property
    ''' <summary>
    ''' Lateral Center1 companion for W2G. Its field ends in C1Cl, matching the waist lateral
    ''' ratio's suffix.
    ''' </summary>
    Property Waist2GirthLateralQuarterRatioCenter1 As Rhino.Geometry.LinearDimension
        Get
            Return _DW2GClQzRatioC1Cl
        End Get
        Set(value As Rhino.Geometry.LinearDimension)
            _DW2GClQzRatioC1Cl = value
        End Set
    End Property
    ''' <summary>
    ''' Start of the W2G medial block of four LinearDimension slots, in the same order as the waist
    ''' set.
    ''' </summary>
    Property Waist2GirthMedialSectionInner As Rhino.Geometry.LinearDimension
        Get
            Return _DW2GCdmsCPi
        End Get
        Set(value As Rhino.Geometry.LinearDimension)
            _DW2GCdmsCPi = value
        End Set
    End Property
    Property Waist2GirthMedialSectionSpan As Rhino.Geometry.LinearDimension
        Get
            Return _DW2GCdmsCPs
        End Get
        Set(value As Rhino.Geometry.LinearDimension)
            _DW2GCdmsCPs = value
        End Set
    End Property
    ''' <summary>
    ''' Another Angle-named slot typed as LinearDimension, as in every section.
    ''' </summary>
    Property Waist2GirthMedialSectionAngleTop As Rhino.Geometry.LinearDimension
        Get
            Return _DW2GCdmsACPt
        End Get
        Set(value As Rhino.Geometry.LinearDimension)
            _DW2GCdmsACPt = value
        End Set
    End Property
    Property Waist2GirthMedialSectionAngleNormal As Rhino.Geometry.LinearDimension
        Get
            Return _DW2GCdmsACPn
        End Get
        Set(value As Rhino.Geometry.LinearDimension)
            _DW2GCdmsACPn = value
        End Set
    End Property
    ''' <summary>
    ''' W2G lateral block, mirroring the medial one by position.
    ''' </summary>
    Property Waist2GirthLateralSectionInner As Rhino.Geometry.LinearDimension
        Get
            Return _DW2GCdlsCPi
        End Get
        Set(value As Rhino.Geometry.LinearDimension)
            _DW2GCdlsCPi = value
        End Set
    End Property
    Property Waist2GirthLateralSectionSpan As Rhino.Geometry.LinearDimension
        Get
            Return _DW2GCdlsCPs
        End Get
        Set(value As Rhino.Geometry.LinearDimension)
            _DW2GCdlsCPs = value
        End Set
    End Property
    Property Waist2GirthLateralSectionAngleTop As Rhino.Geometry.LinearDimension
        Get
            Return _DW2GCdlsACPt
        End Get
        Set(value As Rhino.Geometry.LinearDimension)
            _DW2GCdlsACPt = value
        End Set
    End Property
    ''' <summary>
    ''' Final W2G section slot. The sole-width members follow.
    ''' </summary>
    Property Waist2GirthLateralSectionAngleNormal As Rhino.Geometry.LinearDimension
        Get
            Return _DW2GCdlsACPn
        End Get
        Set(value As Rhino.Geometry.LinearDimension)
            _DW2GCdlsACPn = value
        End Set
    End Property
    ''' <summary>
    ''' Sole-width layout for W2G. The fields use DSW2 where the waist set uses DSW, with the same
    ''' m, l and C1Cs endings.
    ''' </summary>
    Property SoleWidth2Medial As Rhino.Geometry.LinearDimension
        Get
            Return _DSW2m
        End Get
        Set(value As Rhino.Geometry.LinearDimension)
            _DSW2m = value
        End Set
    End Property
    ''' <summary>
    ''' Medial Center1 companion for the W2G sole width, stored separately from SoleWidth2Medial.
    ''' </summary>
    Property SoleWidth2MedialCenter1 As Rhino.Geometry.LinearDimension
        Get
            Return _DSW2mC1Cs
        End Get
        Set(value As Rhino.Geometry.LinearDimension)
            _DSW2mC1Cs = value
        End Set
    End Property
    ''' <summary>
    ''' Lateral sole width for W2G.
    ''' </summary>
    Property SoleWidth2Lateral As Rhino.Geometry.LinearDimension
        Get
            Return _DSW2l
        End Get
        Set(value As Rhino.Geometry.LinearDimension)
            _DSW2l = value
        End Set
    End Property
    ''' <summary>
    ''' Lateral Center1 companion for W2G. Like the others, it accepts Nothing.
    ''' </summary>
    Property SoleWidth2LateralCenter1 As Rhino.Geometry.LinearDimension
        Get
            Return _DSW2lC1Cs
        End Get
        Set(value As Rhino.Geometry.LinearDimension)
            _DSW2lC1Cs = value
        End Set
    End Property

    ''' <summary>
    ''' W2G contours mirror the waist ones: Medial and Lateral, numbered 1 to 4 on each side, with
    ''' no Inner split.
    ''' </summary>
    Property Waist2GirthMedialContour1 As Rhino.Geometry.Curve
        Get
            Return _DW2GCdms1
        End Get
        Set(value As Rhino.Geometry.Curve)
            _DW2GCdms1 = value
        End Set
    End Property
    Property Waist2GirthMedialContour2 As Rhino.Geometry.Curve
        Get
            Return _DW2GCdms2
        End Get
        Set(value As Rhino.Geometry.Curve)
            _DW2GCdms2 = value
        End Set
    End Property
    ''' <summary>
    ''' Third medial W2G contour, stored by reference.
    ''' </summary>
    Property Waist2GirthMedialContour3 As Rhino.Geometry.Curve
        Get
            Return _DW2GCdms3
        End Get
        Set(value As Rhino.Geometry.Curve)
            _DW2GCdms3 = value
        End Set
    End Property
    Property Waist2GirthMedialContour4 As Rhino.Geometry.Curve
        Get
            Return _DW2GCdms4
        End Get
        Set(value As Rhino.Geometry.Curve)
            _DW2GCdms4 = value
        End Set
    End Property
    ''' <summary>
    ''' First lateral W2G contour. Its field infix Cdls matches the W2G lateral section dimensions.
    ''' </summary>
    Property Waist2GirthLateralContour1 As Rhino.Geometry.Curve
        Get
            Return _DW2GCdls1
        End Get
        Set(value As Rhino.Geometry.Curve)
            _DW2GCdls1 = value
        End Set
    End Property
    Property Waist2GirthLateralContour2 As Rhino.Geometry.Curve
        Get
            Return _DW2GCdls2
        End Get
        Set(value As Rhino.Geometry.Curve)
            _DW2GCdls2 = value
        End Set
    End Property
    Property Waist2GirthLateralContour3 As Rhino.Geometry.Curve
        Get
            Return _DW2GCdls3
        End Get
        Set(value As Rhino.Geometry.Curve)
            _DW2GCdls3 = value
        End Set
    End Property
    ''' <summary>
    ''' Last W2G contour. The W2G concave offsets follow.
    ''' </summary>
    Property Waist2GirthLateralContour4 As Rhino.Geometry.Curve
        Get
            Return _DW2GCdls4
        End Get
        Set(value As Rhino.Geometry.Curve)
            _DW2GCdls4 = value
        End Set
    End Property
    ''' <summary>
    ''' Six-slot concave offset set for W2G, laid out in the same order as the DIG and waist sets.
    ''' </summary>
    Property DW2GConcaveOffsetLateral As Rhino.Geometry.LinearDimension
        Get
            Return _DW2GConcaveOffsetLateral
        End Get
        Set(value As Rhino.Geometry.LinearDimension)
            _DW2GConcaveOffsetLateral = value
        End Set
    End Property
    Property DW2GConcaveOffsetMedial As Rhino.Geometry.LinearDimension
        Get
            Return _DW2GConcaveOffsetMedial
        End Get
        Set(value As Rhino.Geometry.LinearDimension)
            _DW2GConcaveOffsetMedial = value
        End Set
    End Property
    ''' <summary>
    ''' Vertical lateral offset for W2G, independent of the plain lateral one.
    ''' </summary>
    Property DW2GConcaveOffsetLateralVertical As Rhino.Geometry.LinearDimension
        Get
            Return _DW2GConcaveOffsetLateralVertical
        End Get
        Set(value As Rhino.Geometry.LinearDimension)
            _DW2GConcaveOffsetLateralVertical = value
        End Set
    End Property
    Property DW2GConcaveOffsetMedialVertical As Rhino.Geometry.LinearDimension
        Get
            Return _DW2GConcaveOffsetMedialVertical
        End Get
        Set(value As Rhino.Geometry.LinearDimension)
            _DW2GConcaveOffsetMedialVertical = value
        End Set
    End Property
    ''' <summary>
    ''' Line pair for W2G.
    ''' </summary>
    Property DW2GConcaveOffsetLateralLine As Rhino.Geometry.LinearDimension
        Get
            Return _DW2GConcaveOffsetLateralLine
        End Get
        Set(value As Rhino.Geometry.LinearDimension)
            _DW2GConcaveOffsetLateralLine = value
        End Set
    End Property
    Property DW2GConcaveOffsetMedialLine As Rhino.Geometry.LinearDimension
        Get
            Return _DW2GConcaveOffsetMedialLine
        End Get
        Set(value As Rhino.Geometry.LinearDimension)
            _DW2GConcaveOffsetMedialLine = value
        End Set
    End Property
    ''' <summary>
    ''' W2G m/l bottom angles, stored as AngularDimension.
    ''' </summary>
    Property DAW2GmBottom As Rhino.Geometry.AngularDimension
        Get
            Return _DAW2GmBottom
        End Get
        Set(value As Rhino.Geometry.AngularDimension)
            _DAW2GmBottom = value
        End Set
    End Property
    Property DAW2GlBottom As Rhino.Geometry.AngularDimension
        Get
            Return _DAW2GlBottom
        End Get
        Set(value As Rhino.Geometry.AngularDimension)
            _DAW2GlBottom = value
        End Set
    End Property
    ''' <summary>
    ''' Heel concave angles, which come before the heel quarter ratios.
    ''' </summary>
    Property DHeelGirthConcaveAngleLateral As Rhino.Geometry.AngularDimension
        Get
            Return _DHeelGirthConcaveAngleLateral
        End Get
        Set(value As Rhino.Geometry.AngularDimension)
            _DHeelGirthConcaveAngleLateral = value
        End Set
    End Property
    Property DHeelGirthConcaveAngleMedial As Rhino.Geometry.AngularDimension
        Get
            Return _DHeelGirthConcaveAngleMedial
        End Get
        Set(value As Rhino.Geometry.AngularDimension)
            _DHeelGirthConcaveAngleMedial = value
        End Set
    End Property
    ''' <summary>
    ''' The heel set uses long names for both its base ratios and both Center1 companions, the one
    ''' section where all four are spelled out. The fields keep the short forms _DHGCmQzRatio and
    ''' _DHGClQzRatio.
    ''' </summary>
    Property HeelGirthMedialQuarterRatio As Rhino.Geometry.LinearDimension
        Get
            Return _DHGCmQzRatio
        End Get
        Set(value As Rhino.Geometry.LinearDimension)
            _DHGCmQzRatio = value
        End Set
    End Property
    ''' <summary>
    ''' Medial heel Center1 companion, with the C1Cm suffix.
    ''' </summary>
    Property HeelGirthMedialQuarterRatioCenter1 As Rhino.Geometry.LinearDimension
        Get
            Return _DHGCmQzRatioC1Cm
        End Get
        Set(value As Rhino.Geometry.LinearDimension)
            _DHGCmQzRatioC1Cm = value
        End Set
    End Property
    ''' <summary>
    ''' Lateral heel base ratio. Unlike in the waist set, it carries the long name.
    ''' </summary>
    Property HeelGirthLateralQuarterRatio As Rhino.Geometry.LinearDimension
        Get
            Return _DHGClQzRatio
        End Get
        Set(value As Rhino.Geometry.LinearDimension)
            _DHGClQzRatio = value
        End Set
    End Property
    ''' <summary>
    ''' Lateral heel Center1 companion, with the C1Cl suffix.
    ''' </summary>
    Property HeelGirthLateralQuarterRatioCenter1 As Rhino.Geometry.LinearDimension
        Get
            Return _DHGClQzRatioC1Cl
        End Get
        Set(value As Rhino.Geometry.LinearDimension)
            _DHGClQzRatioC1Cl = value
        End Set
    End Property
    ''' <summary>
    ''' Heel medial block of Inner, Span, AngleTop and AngleNormal. In the heel set, the lateral
    ''' AngleNormal slot is followed directly by contours, while the waist, W2G and arch sets place
    ''' sole dimensions in that position.
    ''' </summary>
    Property HeelGirthMedialSectionInner As Rhino.Geometry.LinearDimension
        Get
            Return _DHGCdmsCPi
        End Get
        Set(value As Rhino.Geometry.LinearDimension)
            _DHGCdmsCPi = value
        End Set
    End Property
    Property HeelGirthMedialSectionSpan As Rhino.Geometry.LinearDimension
        Get
            Return _DHGCdmsCPs
        End Get
        Set(value As Rhino.Geometry.LinearDimension)
            _DHGCdmsCPs = value
        End Set
    End Property
    Property HeelGirthMedialSectionAngleTop As Rhino.Geometry.LinearDimension
        Get
            Return _DHGCdmsACPt
        End Get
        Set(value As Rhino.Geometry.LinearDimension)
            _DHGCdmsACPt = value
        End Set
    End Property
    ''' <summary>
    ''' Closes the heel medial block.
    ''' </summary>
    Property HeelGirthMedialSectionAngleNormal As Rhino.Geometry.LinearDimension
        Get
            Return _DHGCdmsACPn
        End Get
        Set(value As Rhino.Geometry.LinearDimension)
            _DHGCdmsACPn = value
        End Set
    End Property
    ''' <summary>
    ''' Heel lateral block, mirroring the medial one.
    ''' </summary>
    Property HeelGirthLateralSectionInner As Rhino.Geometry.LinearDimension
        Get
            Return _DHGCdlsCPi
        End Get
        Set(value As Rhino.Geometry.LinearDimension)
            _DHGCdlsCPi = value
        End Set
    End Property
    Property HeelGirthLateralSectionSpan As Rhino.Geometry.LinearDimension
        Get
            Return _DHGCdlsCPs
        End Get
        Set(value As Rhino.Geometry.LinearDimension)
            _DHGCdlsCPs = value
        End Set
    End Property
    Property HeelGirthLateralSectionAngleTop As Rhino.Geometry.LinearDimension
        Get
            Return _DHGCdlsACPt
        End Get
        Set(value As Rhino.Geometry.LinearDimension)
            _DHGCdlsACPt = value
        End Set
    End Property
    ''' <summary>
    ''' Last heel section slot. Contours come directly after it.
    ''' </summary>
    Property HeelGirthLateralSectionAngleNormal As Rhino.Geometry.LinearDimension
        Get
            Return _DHGCdlsACPn
        End Get
        Set(value As Rhino.Geometry.LinearDimension)
            _DHGCdlsACPn = value
        End Set
    End Property

    ''' <summary>
    ''' Heel contours on each side split into four Inner ones (fields ending si1 to si4) and three
    ''' plain ones (s1 to s3). Code that pairs the nth Inner contour with the nth plain contour
    ''' finds no plain partner for number 4.
    ''' </summary>
    Property HeelGirthMedialInnerContour1 As Rhino.Geometry.Curve
        Get
            Return _DHGCdmsi1
        End Get
        Set(value As Rhino.Geometry.Curve)
            _DHGCdmsi1 = value
        End Set
    End Property
    Property HeelGirthMedialInnerContour2 As Rhino.Geometry.Curve
        Get
            Return _DHGCdmsi2
        End Get
        Set(value As Rhino.Geometry.Curve)
            _DHGCdmsi2 = value
        End Set
    End Property
    Property HeelGirthMedialInnerContour3 As Rhino.Geometry.Curve
        Get
            Return _DHGCdmsi3
        End Get
        Set(value As Rhino.Geometry.Curve)
            _DHGCdmsi3 = value
        End Set
    End Property
    ''' <summary>
    ''' Fourth medial Inner contour. It has no plain medial contour numbered 4 to pair with.
    ''' </summary>
    Property HeelGirthMedialInnerContour4 As Rhino.Geometry.Curve
        Get
            Return _DHGCdmsi4
        End Get
        Set(value As Rhino.Geometry.Curve)
            _DHGCdmsi4 = value
        End Set
    End Property
    ''' <summary>
    ''' The plain medial heel contours run 1 to 3, one fewer than the Inner ones.
    ''' </summary>
    Property HeelGirthMedialContour1 As Rhino.Geometry.Curve
        Get
            Return _DHGCdms1
        End Get
        Set(value As Rhino.Geometry.Curve)
            _DHGCdms1 = value
        End Set
    End Property
    Property HeelGirthMedialContour2 As Rhino.Geometry.Curve
        Get
            Return _DHGCdms2
        End Get
        Set(value As Rhino.Geometry.Curve)
            _DHGCdms2 = value
        End Set
    End Property
    ''' <summary>
    ''' Third and last plain medial heel contour.
    ''' </summary>
    Property HeelGirthMedialContour3 As Rhino.Geometry.Curve
        Get
            Return _DHGCdms3
        End Get
        Set(value As Rhino.Geometry.Curve)
            _DHGCdms3 = value
        End Set
    End Property

    ''' <summary>
    ''' The lateral side repeats the medial split: four Inner contours, then three plain ones.
    ''' </summary>
    Property HeelGirthLateralInnerContour1 As Rhino.Geometry.Curve
        Get
            Return _DHGCdlsi1
        End Get
        Set(value As Rhino.Geometry.Curve)
            _DHGCdlsi1 = value
        End Set
    End Property
    Property HeelGirthLateralInnerContour2 As Rhino.Geometry.Curve
        Get
            Return _DHGCdlsi2
        End Get
        Set(value As Rhino.Geometry.Curve)
            _DHGCdlsi2 = value
        End Set
    End Property
    Property HeelGirthLateralInnerContour3 As Rhino.Geometry.Curve
        Get
            Return _DHGCdlsi3
        End Get
        Set(value As Rhino.Geometry.Curve)
            _DHGCdlsi3 = value
        End Set
    End Property
    ''' <summary>
    ''' Fourth lateral Inner contour, stored and returned as the same Curve instance.
    ''' </summary>
    Property HeelGirthLateralInnerContour4 As Rhino.Geometry.Curve
        Get
            Return _DHGCdlsi4
        End Get
        Set(value As Rhino.Geometry.Curve)
            _DHGCdlsi4 = value
        End Set
    End Property
    ''' <summary>
    ''' Plain lateral heel contours run 1 to 3.
    ''' </summary>
    Property HeelGirthLateralContour1 As Rhino.Geometry.Curve
        Get
            Return _DHGCdls1
        End Get
        Set(value As Rhino.Geometry.Curve)
            _DHGCdls1 = value
        End Set
    End Property
    Property HeelGirthLateralContour2 As Rhino.Geometry.Curve
        Get
            Return _DHGCdls2
        End Get
        Set(value As Rhino.Geometry.Curve)
            _DHGCdls2 = value
        End Set
    End Property
    ''' <summary>
    ''' Last plain lateral heel contour. The heel concave offsets follow.
    ''' </summary>
    Property HeelGirthLateralContour3 As Rhino.Geometry.Curve
        Get
            Return _DHGCdls3
        End Get
        Set(value As Rhino.Geometry.Curve)
            _DHGCdls3 = value
        End Set
    End Property
    ''' <summary>
    ''' Six concave-offset slots for the heel, in the same order as the other sections.
    ''' </summary>
    Property DHGConcaveOffsetLateral As Rhino.Geometry.LinearDimension
        Get
            Return _DHGConcaveOffsetLateral
        End Get
        Set(value As Rhino.Geometry.LinearDimension)
            _DHGConcaveOffsetLateral = value
        End Set
    End Property
    Property DHGConcaveOffsetMedial As Rhino.Geometry.LinearDimension
        Get
            Return _DHGConcaveOffsetMedial
        End Get
        Set(value As Rhino.Geometry.LinearDimension)
            _DHGConcaveOffsetMedial = value
        End Set
    End Property
    ''' <summary>
    ''' Vertical lateral heel offset, separate from the plain lateral one.
    ''' </summary>
    Property DHGConcaveOffsetLateralVertical As Rhino.Geometry.LinearDimension
        Get
            Return _DHGConcaveOffsetLateralVertical
        End Get
        Set(value As Rhino.Geometry.LinearDimension)
            _DHGConcaveOffsetLateralVertical = value
        End Set
    End Property
    Property DHGConcaveOffsetMedialVertical As Rhino.Geometry.LinearDimension
        Get
            Return _DHGConcaveOffsetMedialVertical
        End Get
        Set(value As Rhino.Geometry.LinearDimension)
            _DHGConcaveOffsetMedialVertical = value
        End Set
    End Property
    ''' <summary>
    ''' Heel Line pair.
    ''' </summary>
    Property DHGConcaveOffsetLateralLine As Rhino.Geometry.LinearDimension
        Get
            Return _DHGConcaveOffsetLateralLine
        End Get
        Set(value As Rhino.Geometry.LinearDimension)
            _DHGConcaveOffsetLateralLine = value
        End Set
    End Property
    Property DHGConcaveOffsetMedialLine As Rhino.Geometry.LinearDimension
        Get
            Return _DHGConcaveOffsetMedialLine
        End Get
        Set(value As Rhino.Geometry.LinearDimension)
            _DHGConcaveOffsetMedialLine = value
        End Set
    End Property
    ''' <summary>
    ''' Heel m/l bottom angles.
    ''' </summary>
    Property DAHGmBottom As Rhino.Geometry.AngularDimension
        Get
            Return _DAHGmBottom
        End Get
        Set(value As Rhino.Geometry.AngularDimension)
            _DAHGmBottom = value
        End Set
    End Property
    Property DAHGlBottom As Rhino.Geometry.AngularDimension
        Get
            Return _DAHGlBottom
        End Get
        Set(value As Rhino.Geometry.AngularDimension)
            _DAHGlBottom = value
        End Set
    End Property

    ''' <summary>
    ''' Concave angles for the first arch set, ahead of its quarter ratios.
    ''' </summary>
    Property DArch1GirthConcaveAngleLateral As Rhino.Geometry.AngularDimension
        Get
            Return _DArch1GirthConcaveAngleLateral
        End Get
        Set(value As Rhino.Geometry.AngularDimension)
            _DArch1GirthConcaveAngleLateral = value
        End Set
    End Property
    Property DArch1GirthConcaveAngleMedial As Rhino.Geometry.AngularDimension
        Get
            Return _DArch1GirthConcaveAngleMedial
        End Get
        Set(value As Rhino.Geometry.AngularDimension)
            _DArch1GirthConcaveAngleMedial = value
        End Set
    End Property
    ''' <summary>
    ''' Arch1 follows the W2G naming: short names for both base ratios and long names for their
    ''' Center1 companions.
    ''' </summary>
    Property DA1GCmQzRatio As Rhino.Geometry.LinearDimension
        Get
            Return _DA1GCmQzRatio
        End Get
        Set(value As Rhino.Geometry.LinearDimension)
            _DA1GCmQzRatio = value
        End Set
    End Property
    Property Arch1GirthMedialQuarterRatioCenter1 As Rhino.Geometry.LinearDimension
        Get
            Return _DA1GCmQzRatioC1Cm
        End Get
        Set(value As Rhino.Geometry.LinearDimension)
            _DA1GCmQzRatioC1Cm = value
        End Set
    End Property
    ''' <summary>
    ''' Short-named lateral arch1 base ratio.
    ''' </summary>
    Property DA1GClQzRatio As Rhino.Geometry.LinearDimension
        Get
            Return _DA1GClQzRatio
        End Get
        Set(value As Rhino.Geometry.LinearDimension)
            _DA1GClQzRatio = value
        End Set
    End Property
    Property Arch1GirthLateralQuarterRatioCenter1 As Rhino.Geometry.LinearDimension
        Get
            Return _DA1GClQzRatioC1Cl
        End Get
        Set(value As Rhino.Geometry.LinearDimension)
            _DA1GClQzRatioC1Cl = value
        End Set
    End Property
    ''' <summary>
    ''' Arch1 medial block of four LinearDimension slots.
    ''' </summary>
    Property Arch1GirthMedialSectionInner As Rhino.Geometry.LinearDimension
        Get
            Return _DA1GCdmsCPi
        End Get
        Set(value As Rhino.Geometry.LinearDimension)
            _DA1GCdmsCPi = value
        End Set
    End Property
    Property Arch1GirthMedialSectionSpan As Rhino.Geometry.LinearDimension
        Get
            Return _DA1GCdmsCPs
        End Get
        Set(value As Rhino.Geometry.LinearDimension)
            _DA1GCdmsCPs = value
        End Set
    End Property
    Property Arch1GirthMedialSectionAngleTop As Rhino.Geometry.LinearDimension
        Get
            Return _DA1GCdmsACPt
        End Get
        Set(value As Rhino.Geometry.LinearDimension)
            _DA1GCdmsACPt = value
        End Set
    End Property
    Property Arch1GirthMedialSectionAngleNormal As Rhino.Geometry.LinearDimension
        Get
            Return _DA1GCdmsACPn
        End Get
        Set(value As Rhino.Geometry.LinearDimension)
            _DA1GCdmsACPn = value
        End Set
    End Property
    ''' <summary>
    ''' Arch1 lateral block.
    ''' </summary>
    Property Arch1GirthLateralSectionInner As Rhino.Geometry.LinearDimension
        Get
            Return _DA1GCdlsCPi
        End Get
        Set(value As Rhino.Geometry.LinearDimension)
            _DA1GCdlsCPi = value
        End Set
    End Property
    Property Arch1GirthLateralSectionSpan As Rhino.Geometry.LinearDimension
        Get
            Return _DA1GCdlsCPs
        End Get
        Set(value As Rhino.Geometry.LinearDimension)
            _DA1GCdlsCPs = value
        End Set
    End Property
    Property Arch1GirthLateralSectionAngleTop As Rhino.Geometry.LinearDimension
        Get
            Return _DA1GCdlsACPt
        End Get
        Set(value As Rhino.Geometry.LinearDimension)
            _DA1GCdlsACPt = value
        End Set
    End Property
    Property Arch1GirthLateralSectionAngleNormal As Rhino.Geometry.LinearDimension
        Get
            Return _DA1GCdlsACPn
        End Get
        Set(value As Rhino.Geometry.LinearDimension)
            _DA1GCdlsACPn = value
        End Set
    End Property
    ''' <summary>
    ''' The arch sets name their sole dimensions SoleArch1 and SoleArch2 rather than SoleWidth. They
    ''' keep the same four-slot layout, with C1Cs on both Center1 fields.
    ''' </summary>
    Property SoleArch1Medial As Rhino.Geometry.LinearDimension
        Get
            Return _DSA1m
        End Get
        Set(value As Rhino.Geometry.LinearDimension)
            _DSA1m = value
        End Set
    End Property
    Property SoleArch1MedialCenter1 As Rhino.Geometry.LinearDimension
        Get
            Return _DSA1mC1Cs
        End Get
        Set(value As Rhino.Geometry.LinearDimension)
            _DSA1mC1Cs = value
        End Set
    End Property
    ''' <summary>
    ''' Lateral arch1 sole dimension, independent of its Center1 companion.
    ''' </summary>
    Property SoleArch1Lateral As Rhino.Geometry.LinearDimension
        Get
            Return _DSA1l
        End Get
        Set(value As Rhino.Geometry.LinearDimension)
            _DSA1l = value
        End Set
    End Property
    Property SoleArch1LateralCenter1 As Rhino.Geometry.LinearDimension
        Get
            Return _DSA1lC1Cs
        End Get
        Set(value As Rhino.Geometry.LinearDimension)
            _DSA1lC1Cs = value
        End Set
    End Property

    ''' <summary>
    ''' Arch1 has three Inner and three plain contours per side. Unlike in the heel set, each Inner
    ''' contour 1 to 3 therefore has a plain contour with the same number.
    ''' </summary>
    Property Arch1GirthMedialInnerContour1 As Rhino.Geometry.Curve
        Get
            Return _DA1GCdmsi1
        End Get
        Set(value As Rhino.Geometry.Curve)
            _DA1GCdmsi1 = value
        End Set
    End Property
    Property Arch1GirthMedialInnerContour2 As Rhino.Geometry.Curve
        Get
            Return _DA1GCdmsi2
        End Get
        Set(value As Rhino.Geometry.Curve)
            _DA1GCdmsi2 = value
        End Set
    End Property
    ''' <summary>
    ''' Last medial Inner contour for arch1.
    ''' </summary>
    Property Arch1GirthMedialInnerContour3 As Rhino.Geometry.Curve
        Get
            Return _DA1GCdmsi3
        End Get
        Set(value As Rhino.Geometry.Curve)
            _DA1GCdmsi3 = value
        End Set
    End Property
    ''' <summary>
    ''' Plain medial arch1 contours run 1 to 3.
    ''' </summary>
    Property Arch1GirthMedialContour1 As Rhino.Geometry.Curve
        Get
            Return _DA1GCdms1
        End Get
        Set(value As Rhino.Geometry.Curve)
            _DA1GCdms1 = value
        End Set
    End Property
    Property Arch1GirthMedialContour2 As Rhino.Geometry.Curve
        Get
            Return _DA1GCdms2
        End Get
        Set(value As Rhino.Geometry.Curve)
            _DA1GCdms2 = value
        End Set
    End Property
    Property Arch1GirthMedialContour3 As Rhino.Geometry.Curve
        Get
            Return _DA1GCdms3
        End Get
        Set(value As Rhino.Geometry.Curve)
            _DA1GCdms3 = value
        End Set
    End Property

    ''' <summary>
    ''' Arch1 lateral Inner contours, numbered 1 to 3 like the medial ones.
    ''' </summary>
    Property Arch1GirthLateralInnerContour1 As Rhino.Geometry.Curve
        Get
            Return _DA1GCdlsi1
        End Get
        Set(value As Rhino.Geometry.Curve)
            _DA1GCdlsi1 = value
        End Set
    End Property
    Property Arch1GirthLateralInnerContour2 As Rhino.Geometry.Curve
        Get
            Return _DA1GCdlsi2
        End Get
        Set(value As Rhino.Geometry.Curve)
            _DA1GCdlsi2 = value
        End Set
    End Property
    Property Arch1GirthLateralInnerContour3 As Rhino.Geometry.Curve
        Get
            Return _DA1GCdlsi3
        End Get
        Set(value As Rhino.Geometry.Curve)
            _DA1GCdlsi3 = value
        End Set
    End Property
    ''' <summary>
    ''' Plain lateral arch1 contours, 1 to 3.
    ''' </summary>
    Property Arch1GirthLateralContour1 As Rhino.Geometry.Curve
        Get
            Return _DA1GCdls1
        End Get
        Set(value As Rhino.Geometry.Curve)
            _DA1GCdls1 = value
        End Set
    End Property
    Property Arch1GirthLateralContour2 As Rhino.Geometry.Curve
        Get
            Return _DA1GCdls2
        End Get
        Set(value As Rhino.Geometry.Curve)
            _DA1GCdls2 = value
        End Set
    End Property
    Property Arch1GirthLateralContour3 As Rhino.Geometry.Curve
        Get
            Return _DA1GCdls3
        End Get
        Set(value As Rhino.Geometry.Curve)
            _DA1GCdls3 = value
        End Set
    End Property
    ''' <summary>
    ''' Six concave-offset slots for arch1.
    ''' </summary>
    Property DA1GConcaveOffsetLateral As Rhino.Geometry.LinearDimension
        Get
            Return _DA1GConcaveOffsetLateral
        End Get
        Set(value As Rhino.Geometry.LinearDimension)
            _DA1GConcaveOffsetLateral = value
        End Set
    End Property
    Property DA1GConcaveOffsetMedial As Rhino.Geometry.LinearDimension
        Get
            Return _DA1GConcaveOffsetMedial
        End Get
        Set(value As Rhino.Geometry.LinearDimension)
            _DA1GConcaveOffsetMedial = value
        End Set
    End Property
    ''' <summary>
    ''' Vertical lateral offset for arch1.
    ''' </summary>
    Property DA1GConcaveOffsetLateralVertical As Rhino.Geometry.LinearDimension
        Get
            Return _DA1GConcaveOffsetLateralVertical
        End Get
        Set(value As Rhino.Geometry.LinearDimension)
            _DA1GConcaveOffsetLateralVertical = value
        End Set
    End Property
    Property DA1GConcaveOffsetMedialVertical As Rhino.Geometry.LinearDimension
        Get
            Return _DA1GConcaveOffsetMedialVertical
        End Get
        Set(value As Rhino.Geometry.LinearDimension)
            _DA1GConcaveOffsetMedialVertical = value
        End Set
    End Property
    ''' <summary>
    ''' Arch1 Line pair.
    ''' </summary>
    Property DA1GConcaveOffsetLateralLine As Rhino.Geometry.LinearDimension
        Get
            Return _DA1GConcaveOffsetLateralLine
        End Get
        Set(value As Rhino.Geometry.LinearDimension)
            _DA1GConcaveOffsetLateralLine = value
        End Set
    End Property
    Property DA1GConcaveOffsetMedialLine As Rhino.Geometry.LinearDimension
        Get
            Return _DA1GConcaveOffsetMedialLine
        End Get
        Set(value As Rhino.Geometry.LinearDimension)
            _DA1GConcaveOffsetMedialLine = value
        End Set
    End Property
    ''' <summary>
    ''' Arch1 m/l bottom angles.
    ''' </summary>
    Property DAA1GmBottom As Rhino.Geometry.AngularDimension
        Get
            Return _DAA1GmBottom
        End Get
        Set(value As Rhino.Geometry.AngularDimension)
            _DAA1GmBottom = value
        End Set
    End Property
    Property DAA1GlBottom As Rhino.Geometry.AngularDimension
        Get
            Return _DAA1GlBottom
        End Get
        Set(value As Rhino.Geometry.AngularDimension)
            _DAA1GlBottom = value
        End Set
    End Property
    ''' <summary>
    ''' Concave angles for the second arch set.
    ''' </summary>
    Property DArch2GirthConcaveAngleLateral As Rhino.Geometry.AngularDimension
        Get
            Return _DArch2GirthConcaveAngleLateral
        End Get
        Set(value As Rhino.Geometry.AngularDimension)
            _DArch2GirthConcaveAngleLateral = value
        End Set
    End Property
    Property DArch2GirthConcaveAngleMedial As Rhino.Geometry.AngularDimension
        Get
            Return _DArch2GirthConcaveAngleMedial
        End Get
        Set(value As Rhino.Geometry.AngularDimension)
            _DArch2GirthConcaveAngleMedial = value
        End Set
    End Property
    ''' <summary>
    ''' Arch2 also uses short base-ratio names with long Center1 names.
    ''' </summary>
    Property DA2GCmQzRatio As Rhino.Geometry.LinearDimension
        Get
            Return _DA2GCmQzRatio
        End Get
        Set(value As Rhino.Geometry.LinearDimension)
            _DA2GCmQzRatio = value
        End Set
    End Property
    Property Arch2GirthMedialQuarterRatioCenter1 As Rhino.Geometry.LinearDimension
        Get
            Return _DA2GCmQzRatioC1Cm
        End Get
        Set(value As Rhino.Geometry.LinearDimension)
            _DA2GCmQzRatioC1Cm = value
        End Set
    End Property
    Property DA2GClQzRatio As Rhino.Geometry.LinearDimension
        Get
            Return _DA2GClQzRatio
        End Get
        Set(value As Rhino.Geometry.LinearDimension)
            _DA2GClQzRatio = value
        End Set
    End Property
    Property Arch2GirthLateralQuarterRatioCenter1 As Rhino.Geometry.LinearDimension
        Get
            Return _DA2GClQzRatioC1Cl
        End Get
        Set(value As Rhino.Geometry.LinearDimension)
            _DA2GClQzRatioC1Cl = value
        End Set
    End Property
    ''' <summary>
    ''' Arch2 medial block of four slots.
    ''' </summary>
    Property Arch2GirthMedialSectionInner As Rhino.Geometry.LinearDimension
        Get
            Return _DA2GCdmsCPi
        End Get
        Set(value As Rhino.Geometry.LinearDimension)
            _DA2GCdmsCPi = value
        End Set
    End Property
    Property Arch2GirthMedialSectionSpan As Rhino.Geometry.LinearDimension
        Get
            Return _DA2GCdmsCPs
        End Get
        Set(value As Rhino.Geometry.LinearDimension)
            _DA2GCdmsCPs = value
        End Set
    End Property
    Property Arch2GirthMedialSectionAngleTop As Rhino.Geometry.LinearDimension
        Get
            Return _DA2GCdmsACPt
        End Get
        Set(value As Rhino.Geometry.LinearDimension)
            _DA2GCdmsACPt = value
        End Set
    End Property
    Property Arch2GirthMedialSectionAngleNormal As Rhino.Geometry.LinearDimension
        Get
            Return _DA2GCdmsACPn
        End Get
        Set(value As Rhino.Geometry.LinearDimension)
            _DA2GCdmsACPn = value
        End Set
    End Property
    ''' <summary>
    ''' Arch2 lateral block.
    ''' </summary>
    Property Arch2GirthLateralSectionInner As Rhino.Geometry.LinearDimension
        Get
            Return _DA2GCdlsCPi
        End Get
        Set(value As Rhino.Geometry.LinearDimension)
            _DA2GCdlsCPi = value
        End Set
    End Property
    Property Arch2GirthLateralSectionSpan As Rhino.Geometry.LinearDimension
        Get
            Return _DA2GCdlsCPs
        End Get
        Set(value As Rhino.Geometry.LinearDimension)
            _DA2GCdlsCPs = value
        End Set
    End Property
    Property Arch2GirthLateralSectionAngleTop As Rhino.Geometry.LinearDimension
        Get
            Return _DA2GCdlsACPt
        End Get
        Set(value As Rhino.Geometry.LinearDimension)
            _DA2GCdlsACPt = value
        End Set
    End Property
    Property Arch2GirthLateralSectionAngleNormal As Rhino.Geometry.LinearDimension
        Get
            Return _DA2GCdlsACPn
        End Get
        Set(value As Rhino.Geometry.LinearDimension)
            _DA2GCdlsACPn = value
        End Set
    End Property
    ''' <summary>
    ''' Sole-arch layout for the second arch set. The fields use DSA2 with m, l and C1Cs endings.
    ''' </summary>
    Property SoleArch2Medial As Rhino.Geometry.LinearDimension
        Get
            Return _DSA2m
        End Get
        Set(value As Rhino.Geometry.LinearDimension)
            _DSA2m = value
        End Set
    End Property
    Property SoleArch2MedialCenter1 As Rhino.Geometry.LinearDimension
        Get
            Return _DSA2mC1Cs
        End Get
        Set(value As Rhino.Geometry.LinearDimension)
            _DSA2mC1Cs = value
        End Set
    End Property
    Property SoleArch2Lateral As Rhino.Geometry.LinearDimension
        Get
            Return _DSA2l
        End Get
        Set(value As Rhino.Geometry.LinearDimension)
            _DSA2l = value
        End Set
    End Property
    Property SoleArch2LateralCenter1 As Rhino.Geometry.LinearDimension
        Get
            Return _DSA2lC1Cs
        End Get
        Set(value As Rhino.Geometry.LinearDimension)
            _DSA2lC1Cs = value
        End Set
    End Property

    ''' <summary>
    ''' The second arch set has no Inner contours and returns to four per side, numbered 1 to 4,
    ''' like the waist and W2G sets.
    ''' </summary>
    Property Arch2GirthMedialContour1 As Rhino.Geometry.Curve
        Get
            Return _DA2GCdms1
        End Get
        Set(value As Rhino.Geometry.Curve)
            _DA2GCdms1 = value
        End Set
    End Property
    Property Arch2GirthMedialContour2 As Rhino.Geometry.Curve
        Get
            Return _DA2GCdms2
        End Get
        Set(value As Rhino.Geometry.Curve)
            _DA2GCdms2 = value
        End Set
    End Property
    Property Arch2GirthMedialContour3 As Rhino.Geometry.Curve
        Get
            Return _DA2GCdms3
        End Get
        Set(value As Rhino.Geometry.Curve)
            _DA2GCdms3 = value
        End Set
    End Property
    Property Arch2GirthMedialContour4 As Rhino.Geometry.Curve
        Get
            Return _DA2GCdms4
        End Get
        Set(value As Rhino.Geometry.Curve)
            _DA2GCdms4 = value
        End Set
    End Property
    ''' <summary>
    ''' Lateral arch2 contours, 1 to 4.
    ''' </summary>
    Property Arch2GirthLateralContour1 As Rhino.Geometry.Curve
        Get
            Return _DA2GCdls1
        End Get
        Set(value As Rhino.Geometry.Curve)
            _DA2GCdls1 = value
        End Set
    End Property
    Property Arch2GirthLateralContour2 As Rhino.Geometry.Curve
        Get
            Return _DA2GCdls2
        End Get
        Set(value As Rhino.Geometry.Curve)
            _DA2GCdls2 = value
        End Set
    End Property
    Property Arch2GirthLateralContour3 As Rhino.Geometry.Curve
        Get
            Return _DA2GCdls3
        End Get
        Set(value As Rhino.Geometry.Curve)
            _DA2GCdls3 = value
        End Set
    End Property
    ''' <summary>
    ''' Last arch2 contour.
    ''' </summary>
    Property Arch2GirthLateralContour4 As Rhino.Geometry.Curve
        Get
            Return _DA2GCdls4
        End Get
        Set(value As Rhino.Geometry.Curve)
            _DA2GCdls4 = value
        End Set
    End Property
    ''' <summary>
    ''' Six concave-offset slots for arch2.
    ''' </summary>
    Property DA2GConcaveOffsetLateral As Rhino.Geometry.LinearDimension
        Get
            Return _DA2GConcaveOffsetLateral
        End Get
        Set(value As Rhino.Geometry.LinearDimension)
            _DA2GConcaveOffsetLateral = value
        End Set
    End Property
    Property DA2GConcaveOffsetMedial As Rhino.Geometry.LinearDimension
        Get
            Return _DA2GConcaveOffsetMedial
        End Get
        Set(value As Rhino.Geometry.LinearDimension)
            _DA2GConcaveOffsetMedial = value
        End Set
    End Property
    Property DA2GConcaveOffsetLateralVertical As Rhino.Geometry.LinearDimension
        Get
            Return _DA2GConcaveOffsetLateralVertical
        End Get
        Set(value As Rhino.Geometry.LinearDimension)
            _DA2GConcaveOffsetLateralVertical = value
        End Set
    End Property
    Property DA2GConcaveOffsetMedialVertical As Rhino.Geometry.LinearDimension
        Get
            Return _DA2GConcaveOffsetMedialVertical
        End Get
        Set(value As Rhino.Geometry.LinearDimension)
            _DA2GConcaveOffsetMedialVertical = value
        End Set
    End Property
    ''' <summary>
    ''' Arch2 Line pair.
    ''' </summary>
    Property DA2GConcaveOffsetLateralLine As Rhino.Geometry.LinearDimension
        Get
            Return _DA2GConcaveOffsetLateralLine
        End Get
        Set(value As Rhino.Geometry.LinearDimension)
            _DA2GConcaveOffsetLateralLine = value
        End Set
    End Property
    Property DA2GConcaveOffsetMedialLine As Rhino.Geometry.LinearDimension
        Get
            Return _DA2GConcaveOffsetMedialLine
        End Get
        Set(value As Rhino.Geometry.LinearDimension)
            _DA2GConcaveOffsetMedialLine = value
        End Set
    End Property
    ''' <summary>
    ''' Arch2 m/l bottom angles, the last of the per-section angular pairs.
    ''' </summary>
    Property DAA2GmBottom As Rhino.Geometry.AngularDimension
        Get
            Return _DAA2GmBottom
        End Get
        Set(value As Rhino.Geometry.AngularDimension)
            _DAA2GmBottom = value
        End Set
    End Property
    Property DAA2GlBottom As Rhino.Geometry.AngularDimension
        Get
            Return _DAA2GlBottom
        End Get
        Set(value As Rhino.Geometry.AngularDimension)
            _DAA2GlBottom = value
        End Set
    End Property
    ''' <summary>
    ''' A single ratio dimension that follows the last arch set. Unlike the section ratios, it has
    ''' no medial/lateral split, and both it and its companion use short names.
    ''' </summary>
    Property DHCQRatio As Rhino.Geometry.LinearDimension
        Get
            Return _DHCQRatio
        End Get
        Set(value As Rhino.Geometry.LinearDimension)
            _DHCQRatio = value
        End Set
    End Property
    ''' <summary>
    ''' Center1 companion of DHCQRatio. Its field ends in C1Cm, and it is stored independently, so
    ''' setting DHCQRatio leaves it unchanged.
    ''' </summary>
    Property DHCQRatioC1Cm As Rhino.Geometry.LinearDimension
        Get
            Return _DHCQRatioC1Cm
        End Get
        Set(value As Rhino.Geometry.LinearDimension)
            _DHCQRatioC1Cm = value
        End Set
    End Property

End Class
