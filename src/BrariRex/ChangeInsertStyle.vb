' Defines a Rhino command that toggles three stored insert-style flags once the license, work-mode
' and empty-model checks pass. Two flags live on the plug-in's Insert object and the third on its
' Last object. Each flag is shown as the default of a yes/no prompt and written back after it. Any
' failed check ends the command before a flag changes.
Imports Rhino
Imports Rhino.Commands
Imports Rhino.DocObjects
Imports Rhino.Geometry
Imports Rhino.Input
Imports Rhino.Input.Custom

Namespace BrariRex
Public Class ChangeInsertStyle
    Inherits Command

    Private Shared _instance As ChangeInsertStyle

    Public Sub New()
        ' Each construction replaces the shared reference, so Instance returns the most recently
        ' created command, or Nothing before any.
        _instance = Me
    End Sub

    Public Shared ReadOnly Property Instance As ChangeInsertStyle
        Get
            Return _instance
        End Get
    End Property

    Public Overloads Overrides ReadOnly Property EnglishName As String
        Get
            Return "ChangeInsertStyle"
        End Get
    End Property

    Protected Overloads Overrides Function RunCommand(doc As RhinoDoc, mode As RunMode) As Result

        If BrariRexPlugIn.Instance.IsLicensed = False Then
            BrariRexPlugIn.Instance.ShowLicenseForm()
            Return Result.Cancel
        End If

        If BrariRexPlugIn.Instance.WorkMode <> "" And BrariRexPlugIn.Instance.WorkMode <> "" And _
           BrariRexPlugIn.Instance.WorkMode <> "" And BrariRexPlugIn.Instance.WorkMode <> "" Then
            MsgBox("", MsgBoxStyle.OkOnly)
            Return Result.Success
        End If

        ' Tool mode is switched off and the panel enabled before the empty-model test, so both
        ' happen even when that test cancels.
        BrariRexPlugIn.Instance.SetToolMode(False)
        BrariRexPlugIn.Instance.m_UserControl.ToolPanel.Enabled = True
        Dim modelIsEmpty As Boolean = BrariRexPlugIn.Instance.Model.IsEmpty
        If modelIsEmpty Then
            MsgBox("", MsgBoxStyle.OkOnly)
            Return Result.Cancel
        End If

        Dim insertModel As Insert = BrariRexPlugIn.Instance.Insert
        Dim styleValue As Boolean

        styleValue = insertModel.StyleOption1
        ' The current flag seeds the prompt through the ByRef argument, and the prompt's Result is
        ' not used, so the value left in styleValue is stored whatever the prompt returns.
        RhinoGet.GetBool("", False, "", "", styleValue)
        insertModel.StyleOption1 = styleValue

        styleValue = insertModel.StyleOption2
        RhinoGet.GetBool("", False, "", "", styleValue)
        insertModel.StyleOption2 = styleValue

        Dim lastModel As Last = BrariRexPlugIn.Instance.Last
        ' The stored option is converted with CBool for the prompt and written back as a Boolean.
        styleValue = CBool(lastModel.InsertStyleOption)
        RhinoGet.GetBool("", False, "", "", styleValue)
        lastModel.InsertStyleOption = styleValue

        Return Result.Success
    End Function
End Class
End Namespace
