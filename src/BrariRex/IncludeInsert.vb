Imports Rhino
Imports Rhino.Commands
Imports Rhino.DocObjects
Imports Rhino.Geometry
Imports Rhino.Input
Imports Rhino.Input.Custom

Namespace BrariRex
''' <summary>
''' Command that sets whether the insert is included, from a single yes/no prompt.
''' </summary>
Public Class IncludeInsert
    Inherits Command

    Private Shared _instance As IncludeInsert

    Public Sub New()
        _instance = Me
    End Sub

    Public Shared ReadOnly Property Instance As IncludeInsert
        Get
            Return _instance
        End Get
    End Property

    Public Overloads Overrides ReadOnly Property EnglishName As String
        Get
            Return "IncludeInsert"
        End Get
    End Property

    Protected Overloads Overrides Function RunCommand(doc As RhinoDoc, mode As RunMode) As Result

        If BrariRexPlugIn.Instance.IsLicensed = False Then
            BrariRexPlugIn.Instance.ShowLicenseForm()
            Return Result.Cancel
        End If

        ' In any other work mode the command returns Success without a message or any change.
        If BrariRexPlugIn.Instance.WorkMode <> "" Then
            Return Result.Success
        End If

        BrariRexPlugIn.Instance.SetToolMode(False)
        BrariRexPlugIn.Instance.m_UserControl.ToolPanel.Enabled = True
        Dim modelIsEmpty As Boolean = BrariRexPlugIn.Instance.Model.IsEmpty
        If modelIsEmpty Then
            MsgBox("", MsgBoxStyle.OkOnly)
            Return Result.Cancel
        End If

        ' includeChoice starts as False, so the prompt opens at False whatever the insert's
        ' current state is.
        Dim includeChoice As Boolean
        RhinoGet.GetBool("", False, "", "", includeChoice)
        Dim includeIt As Boolean = includeChoice
        ' Both branches call SetIncluded, so the stored state is always replaced by the prompt
        ' result.
        If includeIt Then
            BrariRexPlugIn.Instance.Insert.SetIncluded(True)
        Else
            BrariRexPlugIn.Instance.Insert.SetIncluded(False)
        End If

        Return Result.Success
    End Function
End Class
End Namespace
