''' <summary>
''' Returns the ThongGrooveWidthMult value of a Last as a Double.
''' </summary>
Friend NotInheritable Class CurveDomainReader
    Friend Shared Function wgy(l As Last) As Double
        Return l.ThongGrooveWidthMult
    End Function
End Class
