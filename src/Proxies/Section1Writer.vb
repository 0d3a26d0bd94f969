''' <summary>
''' Stores a NurbsCurve into the CSBHeelBack property of a Bottom.
''' </summary>
Friend NotInheritable Class Section1Writer
    Friend Shared Sub [Set](b As Bottom, value As Rhino.Geometry.NurbsCurve)
        b.CSBHeelBack = value
    End Sub
End Class
