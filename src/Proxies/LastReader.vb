''' <summary>
''' Returns BallGirth as a Double, with no conversion or rounding here.
''' </summary>
Friend NotInheritable Class LastReader
    Friend Shared Function ReadValue(l As Last) As Double
        Return l.BallGirth
    End Function
End Class
