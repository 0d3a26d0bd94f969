''' <summary>
''' Calls RecalculateValues on the plugin singleton's LastActive, which must not be Nothing at the
''' time of the call.
''' </summary>
Friend NotInheritable Class Recalculator
    Friend Shared Sub Run()
        BrariRex.BrariRexPlugIn.Instance.LastActive.RecalculateValues()
    End Sub
End Class
