''' <summary>
''' Applies Visual Basic's late-bound And to two boxed values. It is bitwise for integers, so 6 And
''' 3 gives 2, and logical for Booleans.
''' </summary>
Friend NotInheritable Class ObjectAnd
    Friend Shared Function Combine(a As Object, b As Object) As Object
        Return CompilerServices.Operators.AndObject(a, b)
    End Function
End Class
