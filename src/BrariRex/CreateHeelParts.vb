Imports Rhino
Imports Rhino.Commands
Imports Rhino.BrowserWindow
Imports Rhino.Input
Imports Rhino.Geometry
Imports Rhino.Input.Custom
Imports Rhino.DocObjects
Imports BrariRex.BrariRex.BrariRexPlugIn

Namespace BrariRex
    <System.Runtime.InteropServices.Guid("f80974fd-3bd2-4efd-9925-8203ce4bc43b")> _
    Public Class CreateHeelParts
        Inherits Command

        Public Sub New()
            ' Rhino only creates one instance of each command class defined in a
            ' plug-in, so it is safe to store a refence in a static property.
            _instance = Me
        End Sub

        ''' <summary>
        ''' The only instance of this command.
        ''' </summary>
        Private Shared _instance As CreateHeelParts
        Public Shared ReadOnly Property Instance() As CreateHeelParts
            Get
                Return _instance
            End Get
        End Property

        ''' <summary>
        ''' The command name as it appears on the Rhino command line.
        ''' </summary>
        Public Overrides ReadOnly Property EnglishName() As String
            Get
                Return "CreateHeelParts"
            End Get
        End Property

        ''' <summary>
        ''' Only checks preconditions and builds nothing. Every exit is Success unless the licence
        ''' check or the pending-edit check fails.
        ''' </summary>
        Protected Overrides Function RunCommand(ByVal doc As RhinoDoc, ByVal mode As RunMode) As Result

            If Not BrariRexPlugIn.Instance.CheckLicense() Then
                BrariRexPlugIn.Instance.Preview()
                Return Result.Failure
            End If

            ' Any login other than "admin" stops here with Success, so only the admin login
            ' reaches the pending-edit check.
            If Util.GetBrariRexLoginID(BrariRexPlugIn.Instance) <> "admin" Then
                Return Result.Success
            End If

            ' The suspended flag and the panel's parent are reset before the pending check, so they
            ' change even when the command then fails.
            BrariRexPlugIn.Instance.IsSuspended = False

            BrariRexPlugIn.Instance.m_UserControl.Parent.Enabled = True

            Dim MetPadPending As Boolean = BrariRexPlugIn.Instance.CurrentDocumentSettings.CurrentlyEditing
            If MetPadPending Then
                MsgBox("The previous operation has not been completed.")
                Return Result.Failure
            End If

            Return Result.Success
        End Function
    End Class
End Namespace
