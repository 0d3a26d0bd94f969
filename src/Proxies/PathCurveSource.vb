''' <summary>
''' Returns an Insert's Spine NurbsCurve straight from the property.
''' </summary>
Friend NotInheritable Class PathCurveSource
    Friend Shared Function [Get](o As Insert) As Rhino.Geometry.NurbsCurve
        Return o.Spine
    End Function
End Class
