Imports BrariRex.BrariRex
Imports Rhino
Imports Rhino.Commands
Imports Rhino.Geometry
Imports Rhino.DocObjects
Imports Rhino.Input
Imports Rhino.Collections

<System.Runtime.InteropServices.Guid("86bd8ee3-f9e3-4057-9c7a-669f7c5e6530")> _
<CommandStyle(Style.ScriptRunner)> _
Public Class Squeeze
    Inherits Command

    Private Shared m_thecommand As Squeeze
    Public Shared ReadOnly Property TheCommand() As Squeeze
        Get
            Return m_thecommand
        End Get
    End Property

    Public Sub New()
        m_thecommand = Me
    End Sub

    Public Overrides ReadOnly Property EnglishName() As String
        Get
            Return StringTable.GetString(63926)
        End Get
    End Property

    Protected Overrides Function RunCommand(doc As RhinoDoc, mode As RunMode) As Result


        ' An unactivated plug-in starts the licence flow and fails the command. Only after
        ' activation is the suspended flag cleared and the command panel enabled.
        If Not BrariRexPlugIn.Instance.CheckLicense() Then
            BrariRexPlugIn.Instance.Preview()
            Return Result.Failure
        Else
            BrariRexPlugIn.Instance.IsSuspended = False
            BrariRexPlugIn.Instance.m_UserControl.Parent.Enabled = True
        End If

        ' Even with an activated licence, an edit in progress blocks it. This command does
        ' nothing beyond these two checks and succeeds if both pass.
        Dim IsBlocked As Boolean = BrariRexPlugIn.Instance.CurrentDocumentSettings.CurrentlyEditing

        If IsBlocked Then
            MsgBox(StringTable.GetString(63970), MsgBoxStyle.OkOnly, Nothing)
            Return Result.Failure
        End If
        Return Result.Success

    End Function
End Class
