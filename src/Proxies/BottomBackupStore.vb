''' <summary>
''' Store and SetValue both assign the given Bottom to the plug-in's SupportActiveBackup property,
''' replacing any previous backup.
''' </summary>
Friend NotInheritable Class BottomBackupStore
    Friend Shared Sub Store(p As BrariRex.BrariRexPlugIn, backup As Bottom)
        p.SupportActiveBackup = backup
    End Sub
    Friend Shared Sub SetValue(p As BrariRex.BrariRexPlugIn, value As Bottom)
        p.SupportActiveBackup = value
    End Sub
End Class
