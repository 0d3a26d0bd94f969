Friend NotInheritable Class ValueAdapter
    Friend Shared Function AreEqual(value As Object, flag As Object, textCompare As Boolean) As Object
        Return CompilerServices.Operators.CompareObjectEqual(value, flag, textCompare)
    End Function
End Class
