''' <summary>
''' Sets a member by name at run time through NewLateBinding.LateSet, and all three subs do this
''' identically. The value to assign is the last element of arguments, after any index values;
''' argumentNames and typeArguments pass named and generic arguments. A wrong memberName fails only
''' when the call runs.
''' </summary>
Friend NotInheritable Class ComCommandInvoker
    Friend Shared Sub Invoke(instance As Object, type As Type, memberName As String, arguments As Object(), argumentNames As String(), typeArguments As Type())
        CompilerServices.NewLateBinding.LateSet(instance, type, memberName, arguments, argumentNames, typeArguments)
    End Sub
    Friend Shared Sub SetMember(instance As Object, type As Type, memberName As String, arguments As Object(), argumentNames As String(), typeArguments As Type())
        CompilerServices.NewLateBinding.LateSet(instance, type, memberName, arguments, argumentNames, typeArguments)
    End Sub
    Friend Shared Sub ujd(instance As Object, type As Type, memberName As String, arguments As Object(), argumentNames As String(), typeArguments As Type())
        CompilerServices.NewLateBinding.LateSet(instance, type, memberName, arguments, argumentNames, typeArguments)
    End Sub
End Class

