' Declares the shared state of the Insert partial class as auto-implemented properties. The state
' covers numeric cross-section and multiplier settings, groove layout lengths, RhinoCommon curves
' and curve lists, their string forms, object Guids, and Brep, SubD and Surface geometry. No
' member here computes anything, and no setter validates what it receives, so any code holding an
' Insert instance can read or overwrite any value at any time. Values start at their type
' defaults: 0.0 for Double, Nothing for strings, curves, lists and geometry. Code that reads a
' property before it is assigned must therefore cope with those defaults.
Imports Rhino
Imports Rhino.Geometry
Imports Rhino.Geometry.Intersect
Imports Rhino.DocObjects

Partial Public Class Insert
    ''' <summary>
    ''' The A1 group declares eight Double values, fewer than the fourteen of A2 and A3. It has
    ''' CSmCPTangent but no CSmCPInner, CSmCPOuter, CSmCPMiddle, CSmCPNormal, CSlCPTangent or
    ''' CSlCPNormal, so code that loops over the groups generically cannot assume every group has
    ''' the same members.
    ''' </summary>
    Public Property A1CSmCPTangent As Double
    Public Property A1CSlCPInner As Double
    Public Property A1CSlCPOuter As Double
    Public Property A1CSmAngle As Double
    Public Property A1CSlAngle As Double
    Public Property A1CSmHeight As Double
    Public Property A1CSlHeight As Double
    Public Property A1CSCenterOffset As Double

    ''' <summary>
    ''' A2 and A3 share the same fourteen-member layout, including CSmCPMiddle, which no other group
    ''' declares.
    ''' </summary>
    Public Property A2CSmCPInner As Double
    Public Property A2CSmCPOuter As Double
    Public Property A2CSmCPMiddle As Double
    Public Property A2CSlCPInner As Double
    Public Property A2CSlCPOuter As Double
    Public Property A2CSmCPTangent As Double
    Public Property A2CSmCPNormal As Double
    Public Property A2CSlCPTangent As Double
    Public Property A2CSlCPNormal As Double
    Public Property A2CSmAngle As Double
    Public Property A2CSlAngle As Double
    Public Property A2CSmHeight As Double
    Public Property A2CSlHeight As Double
    Public Property A2CSCenterOffset As Double

    Public Property A3CSmCPInner As Double
    Public Property A3CSmCPOuter As Double
    Public Property A3CSmCPMiddle As Double
    Public Property A3CSlCPInner As Double
    Public Property A3CSlCPOuter As Double
    Public Property A3CSmCPTangent As Double
    Public Property A3CSmCPNormal As Double
    Public Property A3CSlCPTangent As Double
    Public Property A3CSlCPNormal As Double
    Public Property A3CSmAngle As Double
    Public Property A3CSlAngle As Double
    Public Property A3CSmHeight As Double
    Public Property A3CSlHeight As Double
    Public Property A3CSCenterOffset As Double

    ''' <summary>
    ''' Ml and Mm each declare thirteen members, the A2 layout without CSmCPMiddle.
    ''' </summary>
    Public Property MlCSmCPInner As Double
    Public Property MlCSmCPOuter As Double
    Public Property MlCSlCPInner As Double
    Public Property MlCSlCPOuter As Double
    Public Property MlCSmCPTangent As Double
    Public Property MlCSmCPNormal As Double
    Public Property MlCSlCPTangent As Double
    Public Property MlCSlCPNormal As Double
    Public Property MlCSmAngle As Double
    Public Property MlCSlAngle As Double
    Public Property MlCSmHeight As Double
    Public Property MlCSlHeight As Double
    Public Property MlCSCenterOffset As Double

    Public Property MmCSmCPInner As Double
    Public Property MmCSmCPOuter As Double
    Public Property MmCSlCPInner As Double
    Public Property MmCSlCPOuter As Double
    Public Property MmCSmCPTangent As Double
    Public Property MmCSmCPNormal As Double
    Public Property MmCSlCPTangent As Double
    Public Property MmCSlCPNormal As Double
    Public Property MmCSmAngle As Double
    Public Property MmCSlAngle As Double
    Public Property MmCSmHeight As Double
    Public Property MmCSlHeight As Double
    Public Property MmCSCenterOffset As Double

    ''' <summary>
    ''' The T group has nine members. It has inner and outer values on both sides but no tangent,
    ''' normal or middle values.
    ''' </summary>
    Public Property TCSmCPInner As Double
    Public Property TCSmCPOuter As Double
    Public Property TCSlCPInner As Double
    Public Property TCSlCPOuter As Double
    Public Property TCSmAngle As Double
    Public Property TCSlAngle As Double
    Public Property TCSmHeight As Double
    Public Property TCSlHeight As Double
    Public Property TCSCenterOffset As Double

    ''' <summary>
    ''' Multipliers default to 0.0, so if one is used as a factor before it is set, the result
    ''' collapses to zero: 12.5 times an unset multiplier gives 0.0, not 12.5. A1 through T each
    ''' pair an AngleMult, HeightMult and CenterOffsetMult with the matching unmultiplied property
    ''' above. The H, HContact, HProfile and TProfile multipliers have no unmultiplied counterpart
    ''' declared in this class part.
    ''' </summary>
    Public Property ArchLengthMult As Double
    Public Property InstepLengthMult As Double
    Public Property HPosteriorDepthMult As Double
    Public Property HContactDepthMult As Double
    Public Property HDepthMult As Double
    Public Property A1DepthMult As Double
    Public Property A2DepthMult As Double
    Public Property A3DepthMult As Double
    Public Property MlDepthMult As Double
    Public Property MmDepthMult As Double
    Public Property TDepthMult As Double
    Public Property TAnteriorDepthMult As Double
    Public Property TProfileCSAngleMult As Double
    Public Property HProfileCSAngleMult As Double
    Public Property HProfileCSHeightMult As Double
    Public Property HProfileCSLengthMult As Double
    Public Property HContactCSmAngleMult As Double
    Public Property HContactCSlAngleMult As Double
    Public Property HContactCSmHeightMult As Double
    Public Property HContactCSlHeightMult As Double
    Public Property HCSmAngleMult As Double
    Public Property HCSlAngleMult As Double
    Public Property HCSmHeightMult As Double
    Public Property HCSlHeightMult As Double
    Public Property A1CSmAngleMult As Double
    Public Property A1CSlAngleMult As Double
    Public Property A1CSmHeightMult As Double
    Public Property A1CSlHeightMult As Double
    Public Property A1CSCenterOffsetMult As Double
    Public Property A2CSmAngleMult As Double
    Public Property A2CSlAngleMult As Double
    Public Property A2CSmHeightMult As Double
    Public Property A2CSlHeightMult As Double
    Public Property A2CSCenterOffsetMult As Double
    Public Property A3CSmAngleMult As Double
    Public Property A3CSlAngleMult As Double
    Public Property A3CSmHeightMult As Double
    Public Property A3CSlHeightMult As Double
    Public Property A3CSCenterOffsetMult As Double
    Public Property MlCSmAngleMult As Double
    Public Property MlCSlAngleMult As Double
    Public Property MlCSmHeightMult As Double
    Public Property MlCSlHeightMult As Double
    Public Property MlCSCenterOffsetMult As Double
    Public Property MmCSmAngleMult As Double
    Public Property MmCSlAngleMult As Double
    Public Property MmCSmHeightMult As Double
    Public Property MmCSlHeightMult As Double
    Public Property MmCSCenterOffsetMult As Double
    Public Property TCSmAngleMult As Double
    Public Property TCSlAngleMult As Double
    Public Property TCSmHeightMult As Double
    Public Property TCSlHeightMult As Double
    Public Property TCSCenterOffsetMult As Double

    ''' <summary>
    ''' Nothing until assigned; no set of allowed style values is defined or enforced here.
    ''' </summary>
    Public Property SandalGrooveStyle As String
    Public Property SandalThickness As Double
    Public Property SandalToeThickness As Double
    Public Property GrooveDepth As Double
    ''' <summary>
    ''' The medial and lateral sets mirror each other: one start, four lengths and three gaps in
    ''' matching order. Nothing here checks that these values are positive or that they fit along
    ''' any curve.
    ''' </summary>
    Public Property MedialGroove1Start As Double
    Public Property MedialGroove1Length As Double
    Public Property MedialGroove12Gap As Double
    Public Property MedialGroove2Length As Double
    Public Property MedialGroove23Gap As Double
    Public Property MedialGroove3Length As Double
    Public Property MedialGroove34Gap As Double
    Public Property MedialGroove4Length As Double
    Public Property LateralGroove1Start As Double
    Public Property LateralGroove1Length As Double
    Public Property LateralGroove12Gap As Double
    Public Property LateralGroove2Length As Double
    Public Property LateralGroove23Gap As Double
    Public Property LateralGroove3Length As Double
    Public Property LateralGroove34Gap As Double
    Public Property LateralGroove4Length As Double

    ''' <summary>
    ''' Curve properties are reference types, so the getter hands back the stored instance itself.
    ''' Transforming a returned curve in place changes the shared one; call Duplicate first to keep
    ''' the stored curve unchanged.
    ''' </summary>
    Public Property MetPadCurveXY As NurbsCurve
    Public Property ToeCrestMedialCurveXY As NurbsCurve
    Public Property ToeCrestLateralCurveXY As NurbsCurve
    Public Property ToeCrestAnteriorCurveXY As NurbsCurve
    Public Property BallLine As NurbsCurve
    Public Property CLbcxz As NurbsCurve

    ''' <summary>
    ''' Each of these stays Nothing until assigned. Code that calls a member on one before that
    ''' point gets a NullReferenceException.
    ''' </summary>
    Public Property TopEdge As NurbsCurve
    Public Property TopEdgePulled As NurbsCurve
    Public Property HProfileCS As NurbsCurve
    Public Property HContactCS As NurbsCurve
    Public Property HCS As NurbsCurve
    Public Property A1CS As NurbsCurve
    Public Property A2CS As NurbsCurve
    Public Property A3CS As NurbsCurve
    Public Property MlCS As NurbsCurve
    Public Property MmCS As NurbsCurve
    Public Property TCS As NurbsCurve
    Public Property TProfileCS As NurbsCurve
    Public Property TopEdgeMedial As NurbsCurve
    Public Property TopEdgeLateral As NurbsCurve
    Public Property TopEdgeAnterior As NurbsCurve
    Public Property TopEdgePosterior As NurbsCurve

    ''' <summary>
    ''' Spine has a Guid but no string counterpart, while SpineAnterior has both.
    ''' </summary>
    Public Property Spine As NurbsCurve
    Public Property SpineAnterior As NurbsCurve

    ''' <summary>
    ''' The eight groove edge curves give one curve per groove, matching the four Length values
    ''' declared for each side above.
    ''' </summary>
    Public Property SandalBottomProfile As NurbsCurve
    Public Property SandalTopProfile As NurbsCurve
    Public Property SandalBackProfile As NurbsCurve
    Public Property SandalFrontProfile As NurbsCurve
    Public Property SandalTopEdge As NurbsCurve
    Public Property SandalBottomEdge As NurbsCurve
    Public Property SandalBottomEdgePosterior As NurbsCurve
    Public Property SandalBottomEdgeAnterior As NurbsCurve
    Public Property SandalBottomEdgeMedialGroove1 As NurbsCurve
    Public Property SandalBottomEdgeMedialGroove2 As NurbsCurve
    Public Property SandalBottomEdgeMedialGroove3 As NurbsCurve
    Public Property SandalBottomEdgeMedialGroove4 As NurbsCurve
    Public Property SandalBottomEdgeLateralGroove1 As NurbsCurve
    Public Property SandalBottomEdgeLateralGroove2 As NurbsCurve
    Public Property SandalBottomEdgeLateralGroove3 As NurbsCurve
    Public Property SandalBottomEdgeLateralGroove4 As NurbsCurve

    ''' <summary>
    ''' These lists are never initialized here, so calling Add or Count before a list is assigned
    ''' throws. Assigning a new list replaces the reference, and anyone still holding the old list
    ''' keeps the old contents.
    ''' </summary>
    Public Property HContactCrossSections As List(Of NurbsCurve)
    Public Property HCSCrossSections As List(Of NurbsCurve)
    Public Property A1CSCrossSections As List(Of NurbsCurve)
    Public Property A2CSCrossSections As List(Of NurbsCurve)
    Public Property A3CSCrossSections As List(Of NurbsCurve)
    Public Property MlCSCrossSections As List(Of NurbsCurve)
    Public Property MmCSCrossSections As List(Of NurbsCurve)
    Public Property TCSCrossSections As List(Of NurbsCurve)

    ''' <summary>
    ''' TopEdge, every cross section except TProfileCS, and SpineAnterior have a string form. No
    ''' code here keeps a string in step with its curve, so reassigning one does not update the
    ''' other.
    ''' </summary>
    Public Property TopEdgeString As String
    Public Property HProfileCSString As String
    Public Property HContactCSString As String
    Public Property HCSString As String
    Public Property A1CSString As String
    Public Property A2CSString As String
    Public Property A3CSString As String
    Public Property MlCSString As String
    Public Property MmCSString As String
    Public Property TCSString As String
    Public Property SpineAnteriorString As String

    ''' <summary>
    ''' Each Guid is stored independently of the geometry it may refer to. Replacing a curve or list
    ''' does not change its Guid, so the two can drift apart unless both are set together.
    ''' </summary>
    Public Property TopEdgeID As Guid
    Public Property HProfileCSID As Guid
    Public Property HContactCSID As Guid
    Public Property HCSID As Guid
    Public Property A1CSID As Guid
    Public Property A2CSID As Guid
    Public Property A3CSID As Guid
    Public Property MlCSID As Guid
    Public Property MmCSID As Guid
    Public Property TCSID As Guid
    Public Property TProfileCSID As Guid
    Public Property SpineID As Guid
    Public Property SpineAnteriorID As Guid
    Public Property SandalBottomProfileID As Guid
    Public Property SandalTopProfileID As Guid
    Public Property SandalBackProfileID As Guid
    Public Property SandalFrontProfileID As Guid
    Public Property SandalBottomEdgeID As Guid
    Public Property HContactCrossSectionsID As Guid
    Public Property HCSCrossSectionsID As Guid
    Public Property A1CSCrossSectionsID As Guid
    Public Property A2CSCrossSectionsID As Guid
    Public Property A3CSCrossSectionsID As Guid
    Public Property MlCSCrossSectionsID As Guid
    Public Property MmCSCrossSectionsID As Guid
    Public Property TCSCrossSectionsID As Guid

    ''' <summary>
    ''' The four sandal Breps are separate references. Setting SandalBody does not derive or update
    ''' SandalBottom, SandalSide or SandalTop.
    ''' </summary>
    Public Property SandalBody As Brep
    Public Property SandalBottom As Brep
    Public Property SandalSide As Brep
    Public Property SandalTop As Brep

    Public Property InsertBody As Brep
    ''' <summary>
    ''' A list reference like the cross-section lists above: Nothing until assigned, and replaced
    ''' wholesale by the setter.
    ''' </summary>
    Public Property InsertBodyModifiers As List(Of Brep)
    Public Property InsertTop As Brep
    ''' <summary>
    ''' InsertTopString is a separate value and is not refreshed when InsertTop changes.
    ''' </summary>
    Public Property InsertTopString As String
    Public Property InsertTopSplitter As Brep
    Public Property InsertBlock As Brep
    ''' <summary>
    ''' These two SubD values are held independently; no offset relation between them is computed or
    ''' enforced here.
    ''' </summary>
    Public Property InsertTopSubDExtended As SubD
    Public Property InsertTopSubDExtendedOffset As SubD
    Public Property SweepForSplittingLast As Brep
    ''' <summary>
    ''' Held as a Surface rather than a Brep, so code that expects a Brep must convert it before
    ''' use. Its string form at the next property is stored separately and can go stale if the
    ''' surface is replaced.
    ''' </summary>
    Public Property InsertTopSurfaceNetworked As Surface
    Public Property InsertTopSurfaceNetworkedString As String
    Public Property InsertTopUntrimmed As Brep

End Class
