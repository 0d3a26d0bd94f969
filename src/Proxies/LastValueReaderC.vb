''' <summary>
''' Returns SockThickness, a different property from the IntendedSockThickness that LastReaderA
''' reads.
''' </summary>
Friend NotInheritable Class LastValueReaderC
    Friend Shared Function Read(ByVal l As Last) As Double
        Return l.SockThickness
    End Function
End Class
