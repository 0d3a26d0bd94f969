''' <summary>
''' Stores the given value into the Bottom's SupportToeAnteriorAngle property.
''' </summary>
Friend NotInheritable Class pic
    Friend Shared Sub azlv(b As Bottom, value As Double)
        b.SupportToeAnteriorAngle = value
    End Sub
End Class
