Friend NotInheritable Class LabelSource
    Friend Shared Function GetSource() As Microsoft.VisualBasic.Devices.Computer
        Return Global.BrariRex.My.Computer
    End Function
End Class
