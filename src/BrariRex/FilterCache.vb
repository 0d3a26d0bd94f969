Namespace BrariRex
Partial Public Class SimpleTypesOnlyContractResolver

    Partial Friend NotInheritable Class FilterCache
        ''' <summary>
        ''' The filter the resolver's name tells of: a property is kept when its type is a
        ''' primitive or a string.
        ''' </summary>
        Friend Function IncludeProperty(p As Newtonsoft.Json.Serialization.JsonProperty) As Boolean
            Return p.PropertyType.IsPrimitive OrElse p.PropertyType Is GetType(String)
        End Function
    End Class

End Class
End Namespace
