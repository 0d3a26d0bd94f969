''' <summary>
''' Stores a NurbsCurve into the CSBArch property of a Bottom.
''' </summary>
Friend NotInheritable Class Section3Writer
    Friend Shared Sub [Set](b As Bottom, value As Rhino.Geometry.NurbsCurve)
        b.CSBArch = value
    End Sub
End Class
