Imports Rhino.Commands

Namespace BrariRex
    <CommandStyle(Style.ScriptRunner)>
    Public Class NewBuildScriptable
        Inherits Command
        Public Sub New()
            ' Rhino only creates one instance of each command class defined in a
            ' plug-in, so it is safe to store a refence in a static property.
            _instance = Me
        End Sub
        Private Shared _instance As NewBuildScriptable

        ''' <summary>The only instance of this command.</summary>
        Public Shared ReadOnly Property Instance() As NewBuildScriptable
            Get
                Return _instance
            End Get
        End Property

        ''' <summary>The command name.</summary>
        Public Overrides ReadOnly Property EnglishName() As String
            Get
                Return StringTable.GetString(20279)
            End Get
        End Property

        ''' <summary>
        ''' PP_CommandResult is assigned only in the build branch. In both message branches it keeps
        ''' its default value, the zero member of Result.
        ''' </summary>
        Protected Overrides Function RunCommand(doc As Rhino.RhinoDoc, mode As RunMode) As Rhino.Commands.Result
            Dim PP_CommandResult As Result
            ' GetMode is compared against three strings. The first is rejected with its own
            ' message, and any mode other than the two accepted ones gets a general message. The
            ' build runs only for the two accepted modes.
            If SingletonHolder573.GetMode(SingletonHolder455.GetPlugIn()) = StringTable.GetString(21918) Then
                MsgBox(StringTable.GetString(21355), MsgBoxStyle.OkOnly, StringTable.GetString(21314))
            ElseIf (SingletonHolder573.GetMode(SingletonHolder455.GetPlugIn()) = StringTable.GetString(21342) Or SingletonHolder573.GetMode(SingletonHolder455.GetPlugIn()) = StringTable.GetString(21333)) = False Then
                MsgBox(StringTable.GetString(21154), MsgBoxStyle.OkOnly, StringTable.GetString(21314))
            Else
                PluginCheck.Run(doc, True)
                PP_CommandResult = Result.Success
            End If
            Return PP_CommandResult
        End Function

    End Class
End Namespace
