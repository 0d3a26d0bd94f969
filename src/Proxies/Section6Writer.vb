Friend NotInheritable Class Section6Writer
    ''' <summary>
    ''' Replaces the Bottom's CSBBall curve with value; Section6Reader returns that property.
    ''' </summary>
    Friend Shared Sub [Set](b As Bottom, value As Rhino.Geometry.NurbsCurve)
        b.CSBBall = value
    End Sub
End Class
