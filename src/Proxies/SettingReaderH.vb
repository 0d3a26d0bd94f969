''' <summary>
''' Reads the GradeToeBoxHeightWithBallGirthHeight Boolean flag from the given Last.
''' </summary>
Friend NotInheritable Class SettingReaderH
    Friend Shared Function Read(ByVal l As Last) As Boolean
        Return l.GradeToeBoxHeightWithBallGirthHeight
    End Function
End Class
