''' <summary>
''' Store and SetValue both assign the given insert to the plug-in's InsertActiveBackup property, so
''' callers get the same effect from either.
''' </summary>
Friend NotInheritable Class InsertBackupStore
    Friend Shared Sub Store(p As BrariRex.BrariRexPlugIn, backup As Insert)
        p.InsertActiveBackup = backup
    End Sub
    Friend Shared Sub SetValue(p As BrariRex.BrariRexPlugIn, value As Insert)
        p.InsertActiveBackup = value
    End Sub
End Class
