Imports SKM.V3
Imports SKM.V3.Models

Namespace BrariRex
''' <summary>
''' Activates the licence key on this machine with the licence service and reads its answer.
''' </summary>
Friend NotInheritable Class LicenseKeyActivation

    Friend Shared Function ActivatebravoTorLicense(ByVal token As String, ByVal productId As Integer, ByVal fingerPrint As String) As RawResponse
        Dim respo As RawResponse = SKM.V3.Methods.Key.Activate(token, New ActivateModel With {.Key = BrariRexValidation.licenseKey, .ProductId = productId, .MachineCode = fingerPrint, .Sign = True})
        WriteLog("Activation: " & respo.Result.ToString() & " " & respo.Message)
        Return respo
    End Function

    ''' <summary>
    ''' The licence key of a successful activation that carries a signed key, otherwise Nothing.
    ''' </summary>
    Friend Shared Function CheckActivatedLicense(ByVal licenseKeyText As String, ByVal respo As RawResponse) As LicenseKey
        If respo Is Nothing OrElse respo.Result <> ResultType.Success OrElse String.IsNullOrEmpty(respo.LicenseKey) Then Return Nothing
        Return New LicenseKey With {.Key = licenseKeyText, .ProductId = BrariRexValidation.ProductID}
    End Function

End Class
End Namespace
