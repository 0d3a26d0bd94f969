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
End Class

