''' <summary>
''' Returns the insert's RingTrimBrep, the property that TrimBrepSetter assigns.
''' </summary>
Friend NotInheritable Class TrimBrepSource
    Friend Shared Function GetValue(o As Insert) As Rhino.Geometry.Brep
        Return o.RingTrimBrep
    End Function
End Class
