Friend NotInheritable Class JsonSettingsFactory
    ''' <summary>
    ''' Creates new Newtonsoft JsonSerializerSettings with default values on every call.
    ''' </summary>
    Friend Shared Function Create() As Newtonsoft.Json.JsonSerializerSettings
        Return New Newtonsoft.Json.JsonSerializerSettings()
    End Function
End Class
