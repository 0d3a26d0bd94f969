''' <summary>
''' Returns the command's EnglishName, which does not depend on Rhino's display language.
''' </summary>
Friend NotInheritable Class CommandLogSource
    Friend Shared Function FromCommand(command As Rhino.Commands.Command) As String
        Return command.EnglishName
    End Function
End Class
