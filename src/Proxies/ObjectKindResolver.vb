''' <summary>
''' All seven methods return the settings' ObjectsBeingEdited list of strings and do no work of
''' their own. Each of them returns the same reference that the property hands out, so any one can
''' stand for another. A change made through one result is therefore seen through every other one.
''' None of them filters or copies the list.
''' </summary>
Friend NotInheritable Class ObjectKindResolver
    Friend Shared Function Resolve(s As DocumentSettings) As List(Of String)
        Return s.ObjectsBeingEdited
    End Function
    Friend Shared Function GetCode(s As DocumentSettings) As List(Of String)
        Return s.ObjectsBeingEdited
    End Function
    Friend Shared Function wwy(s As DocumentSettings) As List(Of String)
        Return s.ObjectsBeingEdited
    End Function
    Friend Shared Function GetCurveNames(s As DocumentSettings) As List(Of String)
        Return s.ObjectsBeingEdited
    End Function
    Friend Shared Function GetKeys(s As DocumentSettings) As List(Of String)
        Return s.ObjectsBeingEdited
    End Function
    Friend Shared Function GetSelection(s As DocumentSettings) As List(Of String)
        Return s.ObjectsBeingEdited
    End Function
    Friend Shared Function GetKind(s As DocumentSettings) As List(Of String)
        Return s.ObjectsBeingEdited
    End Function
End Class
