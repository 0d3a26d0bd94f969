''' <summary>
''' Each call returns a new SimpleTypesOnlyContractResolver.FilterCache instance.
''' </summary>
Friend NotInheritable Class ContractFactory
    Friend Shared Function Create() As BrariRex.SimpleTypesOnlyContractResolver.FilterCache
        Return New BrariRex.SimpleTypesOnlyContractResolver.FilterCache()
    End Function
End Class
