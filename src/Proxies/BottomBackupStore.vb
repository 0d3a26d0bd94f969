Friend NotInheritable Class BottomBackupStore
    Friend Shared Sub Store(p As BrariRex.BrariRexPlugIn, backup As Bottom)
        p.SupportActiveBackup = backup
    End Sub
End Class
