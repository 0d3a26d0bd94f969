''' <summary>
''' Stores a NurbsCurve into the CSBInstep property of a Bottom.
''' </summary>
Friend NotInheritable Class Section4Writer
    Friend Shared Sub [Set](b As Bottom, value As Rhino.Geometry.NurbsCurve)
        b.CSBInstep = value
    End Sub
End Class
