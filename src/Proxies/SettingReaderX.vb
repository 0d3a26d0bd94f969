''' <summary>
''' Returns IsCLbxyEditingVertical typed as Object, so callers must cast it.
''' </summary>
Friend NotInheritable Class SettingReaderX
    Friend Shared Function Read(ByVal s As DocumentSettings) As Object
        Return s.IsCLbxyEditingVertical
    End Function
End Class
