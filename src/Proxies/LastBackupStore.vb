Friend NotInheritable Class LastBackupStore
    Friend Shared Sub SetValue(p As BrariRex.BrariRexPlugIn, value As Last)
        p.LastActiveBackup = value
    End Sub
End Class
