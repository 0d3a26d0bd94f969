Friend NotInheritable Class ConditionBuilder
    Friend Shared Function Build(a As Object, b As Object) As Object
        Return CompilerServices.Operators.AndObject(a, b)
    End Function
End Class
