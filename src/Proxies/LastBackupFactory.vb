''' <summary>
''' Create returns source.Clone(), so its result is whatever Last.Clone produces.
''' </summary>
Friend NotInheritable Class LastBackupFactory
    Friend Shared Function Create(source As Last) As Last
        Return source.Clone()
    End Function
End Class
