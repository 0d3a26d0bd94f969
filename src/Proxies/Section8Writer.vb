Friend NotInheritable Class Section8Writer
    ''' <summary>
    ''' Replaces the Bottom's CSBToeFront curve with value, a different property from
    ''' Section7Writer's CSBToe.
    ''' </summary>
    Friend Shared Sub [Set](b As Bottom, value As Rhino.Geometry.NurbsCurve)
        b.CSBToeFront = value
    End Sub
End Class
