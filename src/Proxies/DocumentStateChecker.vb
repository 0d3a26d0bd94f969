Friend NotInheritable Class DocumentStateChecker
    Friend Shared Function IsTrue(value As Object) As Boolean
        Return CompilerServices.Conversions.ToBoolean(value)
    End Function
End Class
