''' <summary>
''' Clone forwards to Last.Clone, as LastCreator and LastBackupFactory also do.
''' </summary>
Friend NotInheritable Class LastCloner
    Friend Shared Function Clone(o As Last) As Last
        Return o.Clone()
    End Function
End Class
