Friend NotInheritable Class aan
    ''' <summary>
    ''' Passes the token and model to SKM.V3.Methods.Key.Deactivate and returns its BasicResult
    ''' without inspecting it.
    ''' </summary>
    Friend Shared Function uxr(token As String, model As SKM.V3.Models.DeactivateModel) As SKM.V3.Models.BasicResult
        Return SKM.V3.Methods.Key.Deactivate(token, model)
    End Function
End Class

