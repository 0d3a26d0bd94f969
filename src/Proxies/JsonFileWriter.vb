Friend NotInheritable Class JsonFileWriter
    ''' <summary>
    ''' Sets the Formatting of the given serializer settings; nothing is written to a file here.
    ''' </summary>
    Friend Shared Sub Write(settings As Newtonsoft.Json.JsonSerializerSettings, formatting As Newtonsoft.Json.Formatting)
        settings.Formatting = formatting
    End Sub
End Class
