Friend NotInheritable Class JsonSerializerWriter
    ''' <summary>
    ''' Adds converter to the settings' Converters list; adding the same converter twice adds it
    ''' twice.
    ''' </summary>
    Friend Shared Sub Write(settings As Newtonsoft.Json.JsonSerializerSettings, converter As Newtonsoft.Json.JsonConverter)
        settings.Converters.Add(converter)
    End Sub
End Class
