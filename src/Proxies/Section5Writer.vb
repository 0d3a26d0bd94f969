Friend NotInheritable Class Section5Writer
    ''' <summary>
    ''' Replaces the Bottom's CSBWaist curve with value; Section5Reader returns that property.
    ''' </summary>
    Friend Shared Sub [Set](b As Bottom, value As Rhino.Geometry.NurbsCurve)
        b.CSBWaist = value
    End Sub
End Class
