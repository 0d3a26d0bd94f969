' Stand-in for the CAD host's API (RhinoCommon): the commands running now, and a plug-in's commands.
Namespace Rhino.Commands

    Partial Public Class Command
        Private Shared ReadOnly _running As New List(Of Guid)

        ''' <summary>The ids of the commands running now, innermost last.</summary>
        Public Shared Function GetCommandStack() As Guid()
            Return _running.ToArray()
        End Function
    End Class

End Namespace

Namespace Rhino.PlugIns

    Partial Public Class PlugIn
        ''' <summary>The commands created from this plug-in's assembly.</summary>
        Public Function GetCommands() As Commands.Command()
            Return Commands.Command.Registered.Where(Function(c) c.GetType().Assembly Is Me.GetType().Assembly).ToArray()
        End Function
    End Class

End Namespace
