Friend NotInheritable Class InsertBackupStore
    Friend Shared Sub SetValue(p As BrariRex.BrariRexPlugIn, value As Insert)
        p.InsertActiveBackup = value
    End Sub
End Class
