''' <summary>
''' Writes value into the insert's DHDepth, the property CenterArrowGetter reads back.
''' </summary>
Friend NotInheritable Class CenterArrowSetter
    Friend Shared Sub Apply(o As Insert, value As Rhino.Geometry.LinearDimension)
        o.DHDepth = value
    End Sub
End Class
