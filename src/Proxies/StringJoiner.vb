''' <summary>
''' Concatenates strings with String.Concat, so {"a","b","c"} gives "abc" and null elements count as
''' empty. The four array overloads give identical results.
''' </summary>
Friend NotInheritable Class StringJoiner
    Friend Shared Function Concat(parts As String()) As String
        Return String.Concat(parts)
    End Function
    Friend Shared Function Join(parts As String()) As String
        Return String.Concat(parts)
    End Function
    Friend Shared Function uqz(parts As String()) As String
        Return String.Concat(parts)
    End Function
    Friend Shared Function uvt(parts As String()) As String
        Return String.Concat(parts)
    End Function
    ''' <summary>
    ''' This overload takes exactly four separate strings instead of an array and joins them in that
    ''' order.
    ''' </summary>
    Friend Shared Function uvt(first As String, second As String, third As String, fourth As String) As String
        Return String.Concat(first, second, third, fourth)
    End Function
End Class

