' Registers a Rhino command that lets the user change depth values on the plug-in's Last object
' and, if confirmed, applies them through Last.AdjustDepth. After the licence and editing checks,
' three depths are prompted in turn. Each depth is recorded before and after its prompt, so both
' the old value and the shift can be passed on. A mid-point prompt and a yes/no choice follow.
Imports Rhino
Imports Rhino.Commands
Namespace BrariRex
<CommandStyle(Style.ScriptRunner)> _
Public Class AdjustLastDepthForFootbeds
    Inherits Command

    Public Sub New()
        ' Rhino only creates one instance of each command class defined in a
        ' plug-in, so it is safe to store a refence in a static property.
        _instance = Me
    End Sub

    ''' <summary>The only instance of this command.</summary>
    Public Shared ReadOnly Property Instance() As AdjustLastDepthForFootbeds
        Get
            Return _instance
        End Get
    End Property
    Private Shared _instance As AdjustLastDepthForFootbeds

    ''' <returns>The command name as it appears on the Rhino command line.</returns>
    Public Overrides ReadOnly Property EnglishName() As String
        Get
            Return "AdjustLastDepthForFootbeds"
        End Get
    End Property

    Protected Overrides Function RunCommand(ByVal doc As RhinoDoc, ByVal mode As RunMode) As Result
        If Not BrariRexPlugIn.Instance.IsLicensed Then
            BrariRexPlugIn.Instance.ShowLicenceWarning()
            Return Result.Failure
        End If
        'script start

        BrariRexPlugIn.Instance.SetBusy(False)
        ' The busy flag is cleared and the main panel shown before the editing check, so both
        ' happen even when the command then stops.
        BrariRexPlugIn.Instance.m_UserControl.MainPanel.Visible = True
        Dim MorphOpen As Boolean = BrariRexPlugIn.Instance.DocSettings.CurrentlyEditing
        If MorphOpen Then
            MsgBox("Script cancelled")
            Return Result.Failure
        End If

        Dim Last_Crv_copy As Last
        Dim Insert_Crv As Insert
        Dim Foot As Foot

        Dim StartOld As Double
        Dim StartShift As Double
        Dim MidOld As Double
        Dim MidShift As Double
        Dim CrownOld As Double
        Dim CrownShift As Double

        Dim Answer As Boolean
        Dim LO As Boolean

        Last_Crv_copy = BrariRexPlugIn.Instance.Last
        Insert_Crv = BrariRexPlugIn.Instance.Insert

        Foot = BrariRexPlugIn.Instance.Foot
        StartOld = Last_Crv_copy.StartDepth

        ' The property is passed ByRef, so VB writes the entered number back into StartDepth; for
        ' example, an old value of 10 and an entry of 12 give a StartShift of 2.
        Rhino.Input.RhinoGet.GetNumber("Pick start depth 1", False, Last_Crv_copy.StartDepth)
        StartShift = Last_Crv_copy.StartDepth - StartOld

        MidOld = Last_Crv_copy.MidDepth
        Rhino.Input.RhinoGet.GetNumber("Pick mid-point depth  :", False, Last_Crv_copy.MidDepth)
        MidShift = Last_Crv_copy.MidDepth - MidOld

        CrownOld = Last_Crv_copy.CrownDepth
        ' This prompt writes CrownDepth, whatever its wording says.
        Rhino.Input.RhinoGet.GetNumber("Pick start depth  :", False, Last_Crv_copy.CrownDepth)
        CrownShift = Last_Crv_copy.CrownDepth - CrownOld

        ' MidPoint is written on the Last object but is not among the values passed to AdjustDepth
        ' here.
        Rhino.Input.RhinoGet.GetNumber("Pick mid-point :", False, Last_Crv_copy.MidPoint)

        Answer = True
        ' Answer starts True, so the "Rotate" side is the default; AdjustDepth runs only when the
        ' choice stays True.
        Rhino.Input.RhinoGet.GetBool("Pick mid-point depth, rotation", True, "Select axis", "Rotate", Answer)
        LO = Answer

        If LO Then
            ' The final True is passed along with each shift and its old depth.
            Last_Crv_copy.AdjustDepth(StartShift, StartOld, MidShift, MidOld, CrownShift, CrownOld, True)
        End If

        'script end
        Return Result.Success
    End Function
End Class
End Namespace
