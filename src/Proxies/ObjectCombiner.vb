''' <summary>
''' Despite the names, Combine applies late-bound + and Join applies late-bound And. For example,
''' boxed 6 and 3 give 9 from Combine and 2 from Join.
''' </summary>
Friend NotInheritable Class ObjectCombiner
    Friend Shared Function Combine(a As Object, b As Object) As Object
        Return CompilerServices.Operators.AddObject(a, b)
    End Function
    Friend Shared Function Join(a As Object, b As Object) As Object
        Return CompilerServices.Operators.AndObject(a, b)
    End Function
End Class
