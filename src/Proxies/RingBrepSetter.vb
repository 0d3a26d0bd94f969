''' <summary>
''' Replaces the Insert's RingBrep; RingBrepSource reads it back.
''' </summary>
Friend NotInheritable Class RingBrepSetter
    Friend Shared Sub SetValue(o As Insert, value As Rhino.Geometry.Brep)
        o.RingBrep = value
    End Sub
End Class
