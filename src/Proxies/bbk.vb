Friend NotInheritable Class bbk
    ''' <summary>
    ''' Assigns the given list of names to DocumentSettings.ObjectsBeingEdited, replacing the
    ''' previous list reference.
    ''' </summary>
    Friend Shared Sub wzg(s As DocumentSettings, names As List(Of String))
        s.ObjectsBeingEdited = names
    End Sub
End Class
