''' <summary>
''' Reads the given Bottom's SupportToeLateralAngle as a Double.
''' </summary>
Friend NotInheritable Class pjz
    Friend Shared Function azpp(b As Bottom) As Double
        Return b.SupportToeLateralAngle
    End Function
End Class
