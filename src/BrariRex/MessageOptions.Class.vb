' Narrows the properties Json.NET serializes: the resolver takes the property list the default
' resolver builds for a type and keeps only those that the shared FilterCache instance accepts.
' The filter delegate is made once and kept in a shared field, so later contract builds reuse it.
Imports Newtonsoft.Json
Namespace BrariRex
Partial Public Class SimpleTypesOnlyContractResolver
    Inherits Newtonsoft.Json.Serialization.DefaultContractResolver

    Protected Overrides Function CreateProperties(t As Type, memberSerialization As Newtonsoft.Json.MemberSerialization) As System.Collections.Generic.IList(Of Newtonsoft.Json.Serialization.JsonProperty)

        Dim litempropoptls As System.Collections.Generic.IList(Of Newtonsoft.Json.Serialization.JsonProperty) = MyBase.CreateProperties(t, memberSerialization)

        Dim lfilter As Func(Of Newtonsoft.Json.Serialization.JsonProperty, Boolean)
        ' The first call wraps IncludeProperty of the shared cache in a delegate and stores it,
        ' and every later call takes the stored delegate instead of building a new one.
        If FilterCache.PropertyFilter IsNot Nothing Then
            lfilter = FilterCache.PropertyFilter
        Else
            lfilter = New Func(Of Newtonsoft.Json.Serialization.JsonProperty, Boolean)(AddressOf FilterCache.[Shared].IncludeProperty)
            FilterCache.PropertyFilter = lfilter
        End If

        Dim lsprgood As System.Collections.Generic.List(Of Newtonsoft.Json.Serialization.JsonProperty) = litempropoptls.Where(lfilter).ToList()

        Return lsprgood
    End Function

    <Serializable>
    Partial Friend NotInheritable Class FilterCache
        Public Shared ReadOnly [Shared] As FilterCache

        Public Shared PropertyFilter As Func(Of Newtonsoft.Json.Serialization.JsonProperty, Boolean)

        Public Sub New()
        End Sub

        Shared Sub New()
            [Shared] = ContractFactory.Create()
        End Sub
    End Class

End Class
End Namespace
