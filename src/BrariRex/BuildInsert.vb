Imports Rhino
Imports Rhino.Commands

Namespace BrariRex
    <System.Runtime.InteropServices.Guid("dc57f1bc-b45a-4235-a304-d7ae069082c4"),
     CommandStyle(Style.ScriptRunner)>
    Public Class BuildInsert
        Inherits Command

        ''' <summary>
        ''' Set by each constructor call, so Instance returns the most recently created command and
        ''' stays Nothing until one exists.
        ''' </summary>
        Private Shared m_instance As BuildInsert

        Public Sub New()
            m_instance = Me
        End Sub

        Public Shared ReadOnly Property Instance() As BuildInsert
            Get
                Return m_instance
            End Get
        End Property

        Public Overrides ReadOnly Property EnglishName() As String
            Get
                Return "solnetiaBuildInsert"
            End Get
        End Property

        ''' <summary>
        ''' Runs only the licence and pending-edit checks and does nothing else.
        ''' </summary>
        Protected Overrides Function RunCommand(ByVal doc As RhinoDoc, ByVal mode As RunMode) As Rhino.Commands.Result

            ' A failed licence check calls Preview and returns Failure before any plug-in state
            ' changes.
            If Not BrariRexPlugIn.Instance.CheckLicense() Then
                BrariRexPlugIn.Instance.Preview()
                Return Result.Failure
            End If

            ' These changes happen before the editing check, so they remain even when the command
            ' then returns Failure.
            BrariRexPlugIn.Instance.IsSuspended = False
            BrariRexPlugIn.Instance.m_UserControl.Parent.Enabled = True

            ' The flag is read from CurrentlyEditing in the current document settings; when True,
            ' a message box is shown and the command fails.
            Dim isExpired As Boolean = BrariRexPlugIn.Instance.CurrentDocumentSettings.CurrentlyEditing
            If isExpired Then
                MsgBox("The license is not valid.", MsgBoxStyle.OkOnly, "BrariRex")
                Return Result.Failure
            End If

            Return Result.Success
        End Function

    End Class
End Namespace
