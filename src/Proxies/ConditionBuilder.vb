''' <summary>
''' Both functions call Operators.AndObject. True and False give False, while integers combine
''' bitwise, so 6 And 3 gives 2. Both sides are always evaluated.
''' </summary>
Friend NotInheritable Class ConditionBuilder
    Friend Shared Function Build(a As Object, b As Object) As Object
        Return CompilerServices.Operators.AndObject(a, b)
    End Function
    Friend Shared Function Combine(left As Object, right As Object) As Object
        Return CompilerServices.Operators.AndObject(left, right)
    End Function
End Class
