''' <summary>
''' Assigns a NURBS curve to PtDipArch, which PtDipArchGetter reads back.
''' </summary>
Friend NotInheritable Class PtDipArchSetter
    Friend Shared Sub SetValue(o As Insert, value As Rhino.Geometry.NurbsCurve)
        o.PtDipArch = value
    End Sub
End Class
