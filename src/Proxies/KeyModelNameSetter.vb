''' <summary>
''' uxj copies the given key string onto the DeactivateModel's Key property.
''' </summary>
Friend NotInheritable Class KeyModelNameSetter
    Friend Shared Sub uxj(model As SKM.V3.Models.DeactivateModel, key As String)
        model.Key = key
    End Sub
End Class

