''' <summary>
''' Reads the AutoHoodDesign Boolean flag from the given Last object.
''' </summary>
Friend NotInheritable Class SettingReaderP
    Friend Shared Function Read(ByVal l As Last) As Boolean
        Return l.AutoHoodDesign
    End Function
End Class
