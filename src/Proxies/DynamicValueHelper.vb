''' <summary>
''' Pass a value through RuntimeHelpers.GetObjectValue: a boxed value type comes back as a fresh
''' boxed copy, and any other value comes back as the same reference. GetValue, Wrap and tpg behave
''' alike.
''' </summary>
Friend NotInheritable Class DynamicValueHelper
    Friend Shared Function GetValue(value As Object) As Object
        Return System.Runtime.CompilerServices.RuntimeHelpers.GetObjectValue(value)
    End Function
    Friend Shared Function Wrap(value As Object) As Object
        Return System.Runtime.CompilerServices.RuntimeHelpers.GetObjectValue(value)
    End Function
    Friend Shared Function tpg(value As Object) As Object
        Return System.Runtime.CompilerServices.RuntimeHelpers.GetObjectValue(value)
    End Function
End Class

