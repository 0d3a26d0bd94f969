''' <summary>
''' Returns the last's BallWidth unchanged.
''' </summary>
Friend NotInheritable Class LastValueReaderB
    Friend Shared Function Read(ByVal l As Last) As Double
        Return l.BallWidth
    End Function
End Class
