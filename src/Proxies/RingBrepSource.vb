''' <summary>
''' Returns the Insert's RingBrep, the brep that RingBrepSetter stores.
''' </summary>
Friend NotInheritable Class RingBrepSource
    Friend Shared Function GetValue(o As Insert) As Rhino.Geometry.Brep
        Return o.RingBrep
    End Function
End Class
