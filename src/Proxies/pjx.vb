''' <summary>
''' Reads the given Bottom's SupportToeMedialAngle as a Double.
''' </summary>
Friend NotInheritable Class pjx
    Friend Shared Function azpl(b As Bottom) As Double
        Return b.SupportToeMedialAngle
    End Function
End Class
