''' <summary>
''' All three methods do the same late-bound Visual Basic "=" comparison and return an Object, not a
''' Boolean. For example, 1 compared with "1" gives True. When textCompare is True, strings are
''' compared without regard to case.
''' </summary>
Friend NotInheritable Class ValueAdapter
    Friend Shared Function Adapt(value As Object, flag As Object, textCompare As Boolean) As Object
        Return CompilerServices.Operators.CompareObjectEqual(value, flag, textCompare)
    End Function
    Friend Shared Function AreEqual(value As Object, flag As Object, textCompare As Boolean) As Object
        Return CompilerServices.Operators.CompareObjectEqual(value, flag, textCompare)
    End Function
    Friend Shared Function Compare(a As Object, b As Object, textCompare As Boolean) As Object
        Return CompilerServices.Operators.CompareObjectEqual(a, b, textCompare)
    End Function
End Class
