Friend NotInheritable Class Section7Writer
    ''' <summary>
    ''' Replaces the Bottom's CSBToe curve with value; Section7Reader returns that property.
    ''' </summary>
    Friend Shared Sub [Set](b As Bottom, value As Rhino.Geometry.NurbsCurve)
        b.CSBToe = value
    End Sub
End Class
