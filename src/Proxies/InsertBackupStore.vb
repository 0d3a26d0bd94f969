Friend NotInheritable Class InsertBackupStore
    Friend Shared Sub Store(p As BrariRex.BrariRexPlugIn, backup As Insert)
        p.InsertActiveBackup = backup
    End Sub
End Class
