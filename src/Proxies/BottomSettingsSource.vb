''' <summary>
''' All three members return the plugin's BottomActive, under different names; BottomStore.SetValue
''' replaces it.
''' </summary>
Friend NotInheritable Class BottomSettingsSource
    Friend Shared Function [Get](p As BrariRex.BrariRexPlugIn) As Bottom
        Return p.BottomActive
    End Function
    ''' <summary>
    ''' Same BottomActive read as [Get] and GetValue.
    ''' </summary>
    Friend Shared Function GetBottom(p As BrariRex.BrariRexPlugIn) As Bottom
        Return p.BottomActive
    End Function
    Friend Shared Function GetValue(p As BrariRex.BrariRexPlugIn) As Bottom
        Return p.BottomActive
    End Function
End Class
