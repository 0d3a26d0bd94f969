' Defines two Rhino commands that set bottom and toe styling on the plug-in's shared state, each
' behind the same license, work-mode and empty-model checks. ChangeBottomStyle reads two numbers
' and translates them into codes on the Bottom object. ChangeToeStyle stores one number on the
' Last object as entered and, in one work mode, also asks for three flags and a text. A numeric
' prompt that is not confirmed cancels, while a rejected value ends with Success after a message.
Imports Rhino
Imports Rhino.Commands
Imports Rhino.DocObjects
Imports Rhino.Geometry
Imports Rhino.Input
Imports Rhino.Input.Custom

Namespace BrariRex
Public Class ChangeBottomStyle
    Inherits Command

    Private Shared _instance As ChangeBottomStyle

    Public Sub New()
        _instance = Me
    End Sub

    Public Shared ReadOnly Property Instance As ChangeBottomStyle
        Get
            Return _instance
        End Get
    End Property

    Public Overloads Overrides ReadOnly Property EnglishName As String
        Get
            Return "ChangeBottomStyle"
        End Get
    End Property

    Protected Overloads Overrides Function RunCommand(doc As RhinoDoc, mode As RunMode) As Result

        If BrariRexPlugIn.Instance.IsLicensed = False Then
            BrariRexPlugIn.Instance.ShowLicenseForm()
            Return Result.Cancel
        End If

        If BrariRexPlugIn.Instance.WorkMode = "" Or BrariRexPlugIn.Instance.WorkMode = "" Then
            MsgBox("", MsgBoxStyle.OkOnly)
            Return Result.Success
        End If

        BrariRexPlugIn.Instance.SetToolMode(False)
        BrariRexPlugIn.Instance.m_UserControl.ToolPanel.Enabled = True
        Dim modelIsEmpty As Boolean = BrariRexPlugIn.Instance.Model.IsEmpty
        If modelIsEmpty Then
            MsgBox("", MsgBoxStyle.OkOnly)
            Return Result.Cancel
        End If

        ' 2 is the value offered by the prompt; CInt rounds the entered Double to the nearest
        ' integer with halves to even, so 2.5 becomes 2 and is accepted, while 2.6 becomes 3 and
        ' is rejected.
        Dim bottomStyle As Integer = 2
        Dim number As Double = bottomStyle
        If RhinoGet.GetNumber("", False, number) <> Result.Success Then Return Result.Cancel
        bottomStyle = CInt(number)
        Dim invalidBottomStyle As Boolean = bottomStyle <> 0 And bottomStyle <> 2 And bottomStyle <> 4 And bottomStyle <> 1
        If invalidBottomStyle Then
            MsgBox("", MsgBoxStyle.OkOnly)
            Return Result.Success
        End If

        If bottomStyle = -1 Then
            BrariRexPlugIn.Instance.Bottom.IsActive = False
            Return Result.Success
        End If

        ' Entered codes are translated, not stored: 0 gives StyleValue 2, 2 gives 18 and 4 gives
        ' 0, each also setting IsActive True; an entry of 1 passes validation but matches no
        ' branch, so Bottom stays as it was.
        If bottomStyle = 0 Then
            BrariRexPlugIn.Instance.Bottom.StyleValue = 2
            BrariRexPlugIn.Instance.Bottom.IsActive = True
        ElseIf bottomStyle = 2 Then
            BrariRexPlugIn.Instance.Bottom.StyleValue = 18
            BrariRexPlugIn.Instance.Bottom.IsActive = True
        ElseIf bottomStyle = 4 Then
            BrariRexPlugIn.Instance.Bottom.StyleValue = 0
            BrariRexPlugIn.Instance.Bottom.IsActive = True
        End If

        Dim edgeStyle As Integer = 2
        number = edgeStyle
        ' The edge prompt runs only after the bottom style has been stored, so cancelling here
        ' keeps the new bottom style.
        If RhinoGet.GetNumber("", False, number) <> Result.Success Then Return Result.Cancel
        edgeStyle = CInt(number)
        Dim invalidEdgeStyle As Boolean = edgeStyle <> 0 And edgeStyle <> 2 And edgeStyle <> 4 And edgeStyle <> 1
        If invalidEdgeStyle Then
            MsgBox("", MsgBoxStyle.OkOnly)
            Return Result.Success
        End If

        ' Only 0 and 2 change EdgeValue, to 2 and 18; 4 and 1 are accepted and leave it unchanged.
        If edgeStyle = 0 Then
            BrariRexPlugIn.Instance.Bottom.EdgeValue = 2
        ElseIf edgeStyle = 2 Then
            BrariRexPlugIn.Instance.Bottom.EdgeValue = 18
        End If

        Return Result.Success
    End Function
End Class
<System.Runtime.InteropServices.Guid("782c5e69-5268-4329-9220-5cb10818ce31")>
Public Class ChangeToeStyle
    Inherits Command

    Private Shared _instance As ChangeToeStyle

    Public Sub New()
        _instance = Me
    End Sub

    Public Shared ReadOnly Property Instance As ChangeToeStyle
        Get
            Return _instance
        End Get
    End Property

    Public Overloads Overrides ReadOnly Property EnglishName As String
        Get
            Return "ChangeToeStyle"
        End Get
    End Property

    Protected Overloads Overrides Function RunCommand(doc As RhinoDoc, mode As RunMode) As Result

        If BrariRexPlugIn.Instance.IsLicensed = False Then
            BrariRexPlugIn.Instance.ShowLicenseForm()
            Return Result.Cancel
        End If

        If BrariRexPlugIn.Instance.WorkMode = "" Or BrariRexPlugIn.Instance.WorkMode = "" Then
            MsgBox("", MsgBoxStyle.OkOnly)
            Return Result.Success
        End If

        BrariRexPlugIn.Instance.SetToolMode(False)
        Dim modelIsEmpty As Boolean = BrariRexPlugIn.Instance.Model.IsEmpty
        BrariRexPlugIn.Instance.m_UserControl.ToolPanel.Enabled = True
        If modelIsEmpty Then
            MsgBox("", MsgBoxStyle.OkOnly)
            Return Result.Cancel
        End If

        Dim lastModel As Last = BrariRexPlugIn.Instance.Last
        Dim toeStyle As Integer = 2
        Dim number As Double = toeStyle
        If RhinoGet.GetNumber("", False, number) <> Result.Success Then Return Result.Cancel
        toeStyle = CInt(number)
        ' Valid toe codes are -1, 2, 4, 17, 18 and 19; for example 3 is rejected with a message,
        ' while 17 is stored directly.
        Dim invalidToeStyle As Boolean = toeStyle <> -1 And toeStyle <> 2 And toeStyle <> 4 And _
                                         toeStyle <> 17 And toeStyle <> 18 And toeStyle <> 19
        If invalidToeStyle Then
            MsgBox("", MsgBoxStyle.OkOnly)
            Return Result.Success
        End If

        lastModel.ToeStyle = toeStyle
        Dim askToeOptions As Boolean = BrariRexPlugIn.Instance.WorkMode = ""
        If askToeOptions Then
            Dim toeOption As Boolean

            toeOption = lastModel.ToeOption1
            ' Unlike the other yes/no prompts in these commands, these calls pass True as the
            ' second argument; each is seeded with the stored Last value and its result is written
            ' back.
            RhinoGet.GetBool("", True, "", "", toeOption)
            lastModel.ToeOption1 = toeOption

            toeOption = lastModel.ToeOption2
            RhinoGet.GetBool("", True, "", "", toeOption)
            lastModel.ToeOption2 = toeOption

            toeOption = lastModel.ToeOption3
            RhinoGet.GetBool("", True, "", "", toeOption)
            lastModel.ToeOption3 = toeOption

            Dim toeText As String = lastModel.ToeText
            ' ToeText seeds the string prompt, and the string left in toeText is stored back.
            RhinoGet.GetString("", False, toeText)
            lastModel.ToeText = toeText
        End If

        Return Result.Success
    End Function
End Class
End Namespace
