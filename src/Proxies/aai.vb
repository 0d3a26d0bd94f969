Friend NotInheritable Class aai
    ''' <summary>
    ''' Creates a new SKM DeactivateModel that aam can fill in and aan can submit.
    ''' </summary>
    Friend Shared Function uxh() As SKM.V3.Models.DeactivateModel
        Return New SKM.V3.Models.DeactivateModel()
    End Function
End Class

