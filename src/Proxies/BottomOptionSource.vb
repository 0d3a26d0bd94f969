Friend NotInheritable Class BottomOptionSource
    ''' <summary>
    ''' Returns the plugin's BottomPrototype, as opposed to the BottomActive that
    ''' BottomSettingsSource returns.
    ''' </summary>
    Friend Shared Function GetValue(p As BrariRex.BrariRexPlugIn) As Bottom
        Return p.BottomPrototype
    End Function
End Class
