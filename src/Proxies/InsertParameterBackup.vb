''' <summary>
''' Returns the plug-in's InsertActiveBackup; InsertSource and InsertSourceReader return the same
''' property.
''' </summary>
Friend NotInheritable Class InsertParameterBackup
    Friend Shared Function GetBackup(p As BrariRex.BrariRexPlugIn) As Insert
        Return p.InsertActiveBackup
    End Function
End Class
