''' <summary>
''' Resolves a runtime type handle to its System.Type through Type.GetTypeFromHandle.
''' </summary>
Friend NotInheritable Class TypeHandleLookup
    Friend Shared Function FromHandle(handle As System.RuntimeTypeHandle) As System.Type
        Return System.Type.GetTypeFromHandle(handle)
    End Function
End Class
