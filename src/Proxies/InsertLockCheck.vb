''' <summary>
''' Returns the CurrentlyEditing flag from the document settings; no insert is involved.
''' </summary>
Friend NotInheritable Class InsertLockCheck
    Friend Shared Function Invoke(s As DocumentSettings) As Boolean
        Return s.CurrentlyEditing
    End Function
End Class
