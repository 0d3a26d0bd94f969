Namespace BrariRex
''' <summary>
''' The licence key and product number the plug-in activates.
''' </summary>
Friend NotInheritable Class BrariRexValidation

    ''' <summary>
    ''' The key the user entered with ActivatebravoTor, kept in the plug-in's settings.
    ''' </summary>
    Friend Shared ReadOnly Property licenseKey As String
        Get
            Return BrariRexPlugIn.Instance.Settings.GetString("API_Key", String.Empty)
        End Get
    End Property

    ''' <summary>
    ''' The product number is the hidden entry of DeactivatebravoTor's first edition.
    ''' </summary>
    Friend Shared ReadOnly Property ProductID As Integer
        Get
            Return IntTable.GetInt(20)
        End Get
    End Property

End Class
End Namespace
