''' <summary>
''' Returns the plug-in's InsertActiveBackup, as InsertParameterBackup does.
''' </summary>
Friend NotInheritable Class InsertSource
    Friend Shared Function GetSource(p As BrariRex.BrariRexPlugIn) As Insert
        Return p.InsertActiveBackup
    End Function
End Class
