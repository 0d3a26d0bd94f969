' Stand-in of the host's API (RhinoCommon): Command.LookupCommandName, with which PrintPrepOrthotics finds the command it runs.
Namespace Rhino.Commands
    Public MustInherit Partial Class Command
        ''' <summary>The name of the registered command with this id; Nothing when none is registered.</summary>
        Public Shared Function LookupCommandName(commandId As Guid, englishName As Boolean) As String
            Dim c As Command = Registered.FirstOrDefault(Function(r) r.Id = commandId)
            Return If(c Is Nothing, Nothing, NameOrEmpty(c))
        End Function
    End Class
End Namespace
