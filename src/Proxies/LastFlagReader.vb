''' <summary>
''' Read returns Established, the flag that LastFlagWriter and LastFeatureSetter assign.
''' </summary>
Friend NotInheritable Class LastFlagReader
    Friend Shared Function Read(ByVal l As Last) As Boolean
        Return l.Established
    End Function
End Class
