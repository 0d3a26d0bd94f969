' Rhino command that first runs the plugin's license check and, if it fails, calls Preview and
' stops with Failure. Otherwise it clears the plugin's suspended flag, re-enables the container of
' the plugin's user control, passes messages to the current document settings and runs a script
' line through Rhino.
Imports Rhino
Imports Rhino.Commands
Imports BrariRex.BrariRex

<System.Runtime.InteropServices.Guid("1cca23b9-bfef-4897-b2bf-483c254ea3eb")>
<CommandStyle(Style.ScriptRunner)>
Public Class ChangeClippingPlane
    Inherits Rhino.Commands.Command

    Private Shared _instance As ChangeClippingPlane
    Public Shared ReadOnly Property TheCommand As ChangeClippingPlane
        Get
            Return _instance
        End Get
    End Property

    Public Sub New()
        _instance = Me
    End Sub

    Public Overrides ReadOnly Property EnglishName As String
        Get
            Return "SolnetiaChangeClippingPlane"
        End Get
    End Property

    Protected Overrides Function RunCommand(doc As Rhino.RhinoDoc, mode As Rhino.Commands.RunMode) As Rhino.Commands.Result
        ' Verifiche preliminari
        If Not BrariRexPlugIn.Instance.CheckLicense() Then
            BrariRexPlugIn.Instance.Preview()
            Return Rhino.Commands.Result.Failure
        End If

        BrariRexPlugIn.Instance.IsSuspended = False
        BrariRexPlugIn.Instance.m_UserControl.Parent.Enabled = True

        Dim docSettings As DocumentSettings = BrariRexPlugIn.Instance.CurrentDocumentSettings
        Dim opzioni As String() = {"", "", "", "", "", "", "", "", ""}
        docSettings.ReportError(Join(opzioni, ""))

        ' In VB, comparing a String to Nothing with = also matches an empty string, so an unset or
        ' empty ClippingPlaneName both cause the second report.
        Dim check As Boolean = (BrariRexPlugIn.Instance.CurrentDocumentSettings.ClippingPlaneName = Nothing)

        If check Then
            BrariRexPlugIn.Instance.CurrentDocumentSettings.ReportError("")
        End If

        RhinoApp.RunScript("", False)

        Return Rhino.Commands.Result.Success
    End Function

End Class
