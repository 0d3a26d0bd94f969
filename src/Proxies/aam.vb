Friend NotInheritable Class aam
    ''' <summary>
    ''' Sets the MachineCode of an SKM DeactivateModel before it is passed to the deactivation call.
    ''' </summary>
    Friend Shared Sub uxp(model As SKM.V3.Models.DeactivateModel, machineCode As String)
        model.MachineCode = machineCode
    End Sub
End Class

