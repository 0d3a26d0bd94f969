' Registers a script-runner Rhino command that, once CheckLicense returns True, clears IsSuspended
' and disables the panel's parent. It refuses to run when CurrentDocumentSettings.CurrentlyEditing
' is True. Otherwise it stores the active document in the plug-in's Doc property and opens a
' GradeFootwearForm owned by Rhino's main window.
Option Explicit
Imports System.Runtime.InteropServices

Namespace BrariRex
<Rhino.Commands.CommandStyle(Rhino.Commands.Style.ScriptRunner)> _
Public Class GradeFootwear
    Inherits Rhino.Commands.Command
    Private Shared m_this As GradeFootwear
    Public Sub New()
        m_this = Me
    End Sub
    Public Shared ReadOnly Property Instance As GradeFootwear
        Get
            Return m_this
        End Get
    End Property
    Public Overrides ReadOnly Property EnglishName As String
        Get
            Return "GradeFootwear"
        End Get
    End Property
    Protected Overrides Function RunCommand(ByVal doc As Rhino.RhinoDoc, ByVal mode As Rhino.Commands.RunMode) As Rhino.Commands.Result
        If BrariRexPlugIn.Instance.CheckLicense() = False Then
            BrariRexPlugIn.Instance.Preview()
            Return Rhino.Commands.Result.Cancel
        End If
        Dim RestrictedLicense As Boolean
        BrariRexPlugIn.Instance.IsSuspended = False
        BrariRexPlugIn.Instance.m_UserControl.Parent.Enabled = False
        RestrictedLicense = BrariRexPlugIn.Instance.CurrentDocumentSettings.CurrentlyEditing
        ' This check runs after IsSuspended and the parent control are changed, so a cancel here
        ' leaves both changed.
        If RestrictedLicense = True Then
            MsgBox("Feature not available for your license", MsgBoxStyle.OkOnly)
            Return Rhino.Commands.Result.Cancel
        End If

        ' Doc is assigned before the form is created, so it already holds this document when the
        ' form opens.
        BrariRexPlugIn.Instance.Doc = doc
        Dim dlg = New GradeFootwearForm
        ' Show returns at once, unlike ShowDialog, so Success is reported while the form is still
        ' open.
        dlg.Show(Rhino.RhinoApp.MainWindow())
        Return Rhino.Commands.Result.Success
    End Function
End Class
End Namespace
