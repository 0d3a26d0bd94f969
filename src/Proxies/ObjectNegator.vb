''' <summary>
''' Applies Visual Basic's late-bound unary minus, so boxed 5 gives -5.
''' </summary>
Friend NotInheritable Class ObjectNegator
    Friend Shared Function Negate(value As Object) As Object
        Return CompilerServices.Operators.NegateObject(value)
    End Function
End Class
