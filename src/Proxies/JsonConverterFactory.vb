Friend NotInheritable Class JsonConverterFactory
    ''' <summary>
    ''' Creates a new Newtonsoft StringEnumConverter, which writes enum values by name instead of by
    ''' number.
    ''' </summary>
    Friend Shared Function Create() As Newtonsoft.Json.JsonConverter
        Return New Newtonsoft.Json.Converters.StringEnumConverter()
    End Function
End Class
