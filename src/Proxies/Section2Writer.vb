''' <summary>
''' Stores a NurbsCurve into the CSBHeel property of a Bottom.
''' </summary>
Friend NotInheritable Class Section2Writer
    Friend Shared Sub [Set](b As Bottom, value As Rhino.Geometry.NurbsCurve)
        b.CSBHeel = value
    End Sub
End Class
