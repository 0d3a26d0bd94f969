''' <summary>
''' Returns the machine name that the passed Devices.Computer object reports.
''' </summary>
Friend NotInheritable Class LabelNameReader
    Friend Shared Function Read(c As Microsoft.VisualBasic.Devices.Computer) As String
        Return c.Name
    End Function
End Class
