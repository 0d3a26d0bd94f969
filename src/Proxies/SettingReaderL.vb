''' <summary>
''' Reads the AutoDorsalAngleAtIp Boolean flag from the given Last object.
''' </summary>
Friend NotInheritable Class SettingReaderL
    Friend Shared Function Read(ByVal l As Last) As Boolean
        Return l.AutoDorsalAngleAtIp
    End Function
End Class
