''' <summary>
''' Stores the given value into the Bottom's SupportToeMedialAngle property.
''' </summary>
Friend NotInheritable Class pib
    Friend Shared Sub azlt(b As Bottom, value As Double)
        b.SupportToeMedialAngle = value
    End Sub
End Class
