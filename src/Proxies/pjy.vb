''' <summary>
''' Reads the given Bottom's SupportToeAnteriorAngle as a Double.
''' </summary>
Friend NotInheritable Class pjy
    Friend Shared Function azpn(b As Bottom) As Double
        Return b.SupportToeAnteriorAngle
    End Function
End Class
