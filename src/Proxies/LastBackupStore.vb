''' <summary>
''' Store and SetValue are interchangeable: both assign the given Last to the plug-in's
''' LastActiveBackup, replacing any earlier one.
''' </summary>
Friend NotInheritable Class LastBackupStore
    Friend Shared Sub Store(p As BrariRex.BrariRexPlugIn, backup As Last)
        p.LastActiveBackup = backup
    End Sub
    Friend Shared Sub SetValue(p As BrariRex.BrariRexPlugIn, value As Last)
        p.LastActiveBackup = value
    End Sub
End Class
