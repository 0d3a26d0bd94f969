Friend NotInheritable Class LastBackupStore
    Friend Shared Sub Store(p As BrariRex.BrariRexPlugIn, backup As Last)
        p.LastActiveBackup = backup
    End Sub
End Class
