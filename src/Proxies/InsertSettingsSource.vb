''' <summary>
''' [Get], GetInsert and GetValue each return the plug-in's InsertActive. Get is bracketed because
''' Get is a Visual Basic keyword.
''' </summary>
Friend NotInheritable Class InsertSettingsSource
    Friend Shared Function [Get](p As BrariRex.BrariRexPlugIn) As Insert
        Return p.InsertActive
    End Function
    Friend Shared Function GetInsert(p As BrariRex.BrariRexPlugIn) As Insert
        Return p.InsertActive
    End Function
    Friend Shared Function GetValue(p As BrariRex.BrariRexPlugIn) As Insert
        Return p.InsertActive
    End Function
End Class
