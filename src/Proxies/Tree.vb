''' <summary>
''' The nested DS.name returns the document settings' LastBodyTemplate string.
''' </summary>
Friend NotInheritable Class Tree1
    Friend NotInheritable Class DS
        Friend Shared Function name(s As DocumentSettings) As String
            Return s.LastBodyTemplate
        End Function
    End Class
End Class
