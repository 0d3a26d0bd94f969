''' <summary>
''' Six methods with identical bodies compare two Object values using Visual Basic's late-bound
''' equality, the same test the = operator makes inside an If condition. With textCompare True,
''' strings compare as under Option Compare Text, so "abc" and "ABC" match; with textCompare False
''' they compare by binary value and do not.
''' </summary>
Friend NotInheritable Class FlagEvaluator
    Friend Shared Function AreEqual(value As Object, flag As Object, textCompare As Boolean) As Boolean
        Return CompilerServices.Operators.ConditionalCompareObjectEqual(value, flag, textCompare)
    End Function
    Friend Shared Function Evaluate(value As Object, flag As Object, textCompare As Boolean) As Boolean
        Return CompilerServices.Operators.ConditionalCompareObjectEqual(value, flag, textCompare)
    End Function
    Friend Shared Function IsEqual(value As Object, flag As Object, textCompare As Boolean) As Boolean
        Return CompilerServices.Operators.ConditionalCompareObjectEqual(value, flag, textCompare)
    End Function
    Friend Shared Function IsMatch(value As Object, flag As Object, textCompare As Boolean) As Boolean
        Return CompilerServices.Operators.ConditionalCompareObjectEqual(value, flag, textCompare)
    End Function
    Friend Shared Function Matches(value As Object, flag As Object, textCompare As Boolean) As Boolean
        Return CompilerServices.Operators.ConditionalCompareObjectEqual(value, flag, textCompare)
    End Function
    ''' <summary>
    ''' xfm gives exactly the same result as AreEqual, Evaluate, IsEqual, IsMatch and Matches.
    ''' </summary>
    Friend Shared Function xfm(value As Object, flag As Object, textCompare As Boolean) As Boolean
        Return CompilerServices.Operators.ConditionalCompareObjectEqual(value, flag, textCompare)
    End Function
End Class
