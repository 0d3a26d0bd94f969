Imports Rhino.Geometry

''' <summary>Where a positioned last stands: the transform from its design place (Insert.DesignCrossSectionCurve moves the
''' cross sections' side points by it).</summary>
<Serializable>
Public Class Placement
    Public Property Xform As Transform = Transform.Identity
End Class
