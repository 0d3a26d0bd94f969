''' <summary>
''' Assigns the brep to the insert's RingTrimBrep, which TrimBrepSource reads.
''' </summary>
Friend NotInheritable Class TrimBrepSetter
    Friend Shared Sub SetValue(o As Insert, value As Rhino.Geometry.Brep)
        o.RingTrimBrep = value
    End Sub
End Class
