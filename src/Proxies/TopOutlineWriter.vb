''' <summary>
''' Replaces the insert's TopOutline curve, which TopOutlineReader reads back.
''' </summary>
Friend NotInheritable Class TopOutlineWriter
    Friend Shared Sub SetCurve(o As Insert, value As Rhino.Geometry.NurbsCurve)
        o.TopOutline = value
    End Sub
End Class
