''' <summary>
''' Returns the plug-in's InsertActiveBackup, just as InsertSource.GetSource does.
''' </summary>
Friend NotInheritable Class InsertSourceReader
    Friend Shared Function GetSource(p As BrariRex.BrariRexPlugIn) As Insert
        Return p.InsertActiveBackup
    End Function
End Class
