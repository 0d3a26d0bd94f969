Friend NotInheritable Class BottomStore
    ''' <summary>
    ''' Replaces the plugin's BottomActive, which BottomSettingsSource returns.
    ''' </summary>
    Friend Shared Sub SetValue(p As BrariRex.BrariRexPlugIn, value As Bottom)
        p.BottomActive = value
    End Sub
End Class
