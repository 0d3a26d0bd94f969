Friend NotInheritable Class BottomBackupStore
    Friend Shared Sub SetValue(p As BrariRex.BrariRexPlugIn, value As Bottom)
        p.SupportActiveBackup = value
    End Sub
End Class
