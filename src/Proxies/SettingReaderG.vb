''' <summary>
''' Reads the ConstrainLastBottomFromTwist Boolean flag from the given Last.
''' </summary>
Friend NotInheritable Class SettingReaderG
    Friend Shared Function Read(ByVal l As Last) As Boolean
        Return l.ConstrainLastBottomFromTwist
    End Function
End Class
