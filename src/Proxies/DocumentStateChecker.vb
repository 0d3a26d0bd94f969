''' <summary>
''' Convert an Object to Boolean with the Visual Basic runtime's Conversions.ToBoolean, under five
''' names. Nothing gives False, numbers give True unless zero, and strings such as "True" or "0" are
''' parsed, so "0" yields False; an unconvertible value raises InvalidCastException.
''' </summary>
Friend NotInheritable Class DocumentStateChecker
    Friend Shared Function Check(ByVal value As Object) As Boolean
        Return CompilerServices.Conversions.ToBoolean(value)
    End Function
    Friend Shared Function ToBoolean(value As Object) As Boolean
        Return CompilerServices.Conversions.ToBoolean(value)
    End Function
    Friend Shared Function IsTrue(value As Object) As Boolean
        Return CompilerServices.Conversions.ToBoolean(value)
    End Function
    Friend Shared Function Evaluate(value As Object) As Boolean
        Return CompilerServices.Conversions.ToBoolean(value)
    End Function
    Friend Shared Function IsSet(ByVal value As Object) As Boolean
        Return CompilerServices.Conversions.ToBoolean(value)
    End Function
End Class
