Friend NotInheritable Class ObjectTypeChecks
    Friend Shared Function Check(value As Object) As Boolean
        Return IsNothing(value)
    End Function
    Friend Shared Function HasObject(value As Object) As Boolean
        Return IsNothing(value)
    End Function
    Friend Shared Function HasTemplate(value As Object) As Boolean
        Return IsNothing(value)
    End Function
    Friend Shared Function Invoke(value As Object) As Boolean
        Return IsNothing(value)
    End Function
    Friend Shared Function IsEmpty(value As Object) As Boolean
        Return IsNothing(value)
    End Function
    Friend Shared Function IsLastValid(value As Object) As Boolean
        Return IsNothing(value)
    End Function
    Friend Shared Function IsMissing(value As Object) As Boolean
        Return IsNothing(value)
    End Function
    Friend Shared Function IsSet(value As Object) As Boolean
        Return IsNothing(value)
    End Function
    Friend Shared Function IsSupported(value As Object) As Boolean
        Return IsNothing(value)
    End Function
    Friend Shared Function IsValid(value As Object) As Boolean
        Return IsNothing(value)
    End Function
    Friend Shared Function tiu(value As Object) As Boolean
        Return IsNothing(value)
    End Function
End Class

