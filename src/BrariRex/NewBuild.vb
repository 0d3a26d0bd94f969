' Runs a Rhino command that starts a new build, asking the user for confirmation first when both
' the plug-in check and the document check pass.
Imports Rhino
Imports Rhino.Commands
Imports Rhino.DocObjects


Namespace BrariRex
<System.Runtime.InteropServices.Guid("49d8d5ec-dde0-478c-8d8d-e43e9c511f4e")> _
<CommandStyle(Style.ScriptRunner)>
Public Class NewBuild
    Inherits Command

    Private Shared _instance As NewBuild
    Public Sub New()
        _instance = Me
    End Sub

    ''' <summary>The only instance of the NewBuild command.</summary>
    Public Shared ReadOnly Property Instance() As NewBuild
        Get
            Return _instance
        End Get
    End Property

    ''' <returns>The command name as it appears on the Rhino command line.</returns>
    Public Overrides ReadOnly Property EnglishName() As String
        Get
            Return "newbuild"
        End Get
    End Property

    Protected Overrides Function RunCommand(ByVal doc As RhinoDoc, ByVal mode As RunMode) As Rhino.Commands.Result
        Dim rcres As Rhino.Commands.Result
        ' This uses And, not AndAlso, so DocumentCheck runs even when the first check is false. No
        ' prompt appears unless both checks are true.
        Dim getcollect As Boolean = PluginCheckAlt.Check(SingletonHolder455.GetInstance()) And
                                     DocumentCheck.Check(doc)

        If getcollect Then
            ' A message-box answer equal to the DataTables entry ends the command with Cancel
            ' before PluginCheck runs.
            If CInt(MsgBox("Do you want to create a new build?", MsgBoxStyle.OkCancel, "New Build")) = DataTables.GetInt(4) Then
                Return Result.Cancel
            End If
        End If

        ' This is reached when a check fails or the answer differs, and the command then reports
        ' Success.
        PluginCheck.Run(doc, False)
        rcres = Result.Success

        Return rcres
    End Function
End Class
End Namespace
