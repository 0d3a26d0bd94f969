''' <summary>
''' Fetch CurrentDocumentSettings from the plug-in instance; [Get], GetDocumentSettings and GetValue
''' read the same property, so all three return the same DocumentSettings at the moment of the call.
''' </summary>
Friend NotInheritable Class DocumentSettingsSource
    Friend Shared Function [Get](p As BrariRex.BrariRexPlugIn) As DocumentSettings
        Return p.CurrentDocumentSettings
    End Function
    Friend Shared Function GetDocumentSettings(p As BrariRex.BrariRexPlugIn) As DocumentSettings
        Return p.CurrentDocumentSettings
    End Function
    Friend Shared Function GetValue(p As BrariRex.BrariRexPlugIn) As DocumentSettings
        Return p.CurrentDocumentSettings
    End Function
End Class
