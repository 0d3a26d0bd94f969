' Defines a Rhino command that asks one yes/no question and stores the answer as the IncludeInsert
' flag on the plug-in's InsertActive object. A license check, a licence-type check and a
' CurrentlyEditing check gate the prompt. Before the last check it clears IsSuspended and enables
' the user control's parent.
Imports Rhino
Imports Rhino.Commands
Imports Rhino.DocObjects
Imports Rhino.Geometry
Imports Rhino.Input
Imports Rhino.Input.Custom

Namespace BrariRex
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

        If BrariRexPlugIn.Instance.CheckLicense() = False Then
            ' Without a valid license the command calls Preview and cancels, leaving every stored
            ' value unchanged.
            BrariRexPlugIn.Instance.Preview()
            Return Result.Cancel
        End If

        ' With any other licence type the command returns Success without a message or any change.
        If BrariRexPlugIn.Instance.LicenceType <> "" Then
            Return Result.Success
        End If

        BrariRexPlugIn.Instance.IsSuspended = False
        BrariRexPlugIn.Instance.m_UserControl.Parent.Enabled = True
        ' Despite the variable name, the value read is CurrentlyEditing; when it is True the user
        ' gets a message and the command cancels, though the suspension flag and parent control
        ' were already changed.
        Dim modelIsEmpty As Boolean = BrariRexPlugIn.Instance.CurrentDocumentSettings.CurrentlyEditing
        If modelIsEmpty Then
            MsgBox("", MsgBoxStyle.OkOnly)
            Return Result.Cancel
        End If

        Dim includeChoice As Boolean
        ' includeChoice starts as False, so No is the prompt's default, and the prompt's Result is
        ' not used.
        RhinoGet.GetBool("", False, "", "", includeChoice)
        Dim includeIt As Boolean = includeChoice
        ' Both branches set IncludeInsert, so the stored state is always replaced by the prompt
        ' result.
        If includeIt Then
            BrariRexPlugIn.Instance.InsertActive.IncludeInsert = True
        Else
            BrariRexPlugIn.Instance.InsertActive.IncludeInsert = False
        End If

        Return Result.Success
    End Function
End Class
End Namespace
