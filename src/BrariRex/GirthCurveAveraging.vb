' Registers a Rhino command that resets six girth ranges on the object returned by the plug-in's
' CurrentLast. It runs only when IsLicensed is True. It sets MirrorMode to False and disables
' MirrorButton, then cancels if LicenseInfo.CurrentlyEditing is True. Otherwise, for each girth
' from 1 to 6, it copies Source into Target and divides the Start-to-End span into 58 equal steps.
' It then places Lower one step past Start and Upper 21 steps past Start.
Option Explicit
Imports System.Runtime.InteropServices

Namespace BrariRex
<System.Runtime.InteropServices.Guid("16871c94-817d-4cc3-b594-6dfdb9bae7fc")> _
Public Class GirthCurveAveraging
    Inherits Rhino.Commands.Command
    Private Shared m_this As GirthCurveAveraging
    Public Sub New()
        m_this = Me
    End Sub
    Public Shared ReadOnly Property Instance As GirthCurveAveraging
        Get
            Return m_this
        End Get
    End Property
    Public Overrides ReadOnly Property EnglishName As String
        Get
            Return "GirthCurveAveraging"
        End Get
    End Property
    Protected Overrides Function RunCommand(ByVal doc As Rhino.RhinoDoc, ByVal mode As Rhino.Commands.RunMode) As Rhino.Commands.Result
        If BrariRexPlugIn.Instance.IsLicensed = False Then
            BrariRexPlugIn.Instance.ShowLicenseMessage()
            Return Rhino.Commands.Result.Cancel
        End If
        ' MirrorMode and the button are changed before the CurrentlyEditing check, so they stay
        ' changed even when the command cancels.
        BrariRexPlugIn.Instance.MirrorMode = False
        BrariRexPlugIn.Instance.m_UserControl.MirrorButton.Enabled = False
        If BrariRexPlugIn.Instance.LicenseInfo.CurrentlyEditing Then
            MsgBox("")
            Return Rhino.Commands.Result.Cancel
        End If

        ' Each of the six groups of start, end and step locals below serves exactly one girth
        ' block.
        Dim JPO As Last

        Dim js_1 As Double
        Dim je_1 As Double
        Dim dJS As Double

        Dim j1_s_1 As Double
        Dim j1_e_1 As Double
        Dim dJ1S As Double

        Dim j2_s_1 As Double
        Dim j2_e_1 As Double
        Dim dJ2S As Double

        Dim j3_s_1 As Double
        Dim j3_e_1 As Double
        Dim dJ3S As Double

        Dim jc_s_1 As Double
        Dim jc_e_1 As Double
        Dim dJCS As Double

        Dim jb_s_1 As Double
        Dim jb_e_1 As Double
        Dim dJBS As Double

        JPO = BrariRexPlugIn.Instance.CurrentLast

        ' Target is copied from Source first, and none of the bound calculations that follow read
        ' Target.
        JPO.Girth1Target = JPO.Girth1Source
        js_1 = JPO.Girth1Start
        je_1 = JPO.Girth1End
        ' With Girth1Start 10 and Girth1End 68, dJS is 1, so Upper becomes 31 and Lower 11. Equal
        ' ends put both bounds at Start. An End below Start gives a negative step and moves both
        ' bounds below Start.
        dJS = (je_1 - js_1) / 58
        JPO.Girth1Upper = js_1 + (dJS * 21)
        JPO.Girth1Lower = js_1 + (dJS * 1)

        ' Girths 2 to 6 repeat the same steps, and each block reads only its own Start and End.
        JPO.Girth2Target = JPO.Girth2Source
        j1_s_1 = JPO.Girth2Start
        j1_e_1 = JPO.Girth2End
        dJ1S = (j1_e_1 - j1_s_1) / 58
        JPO.Girth2Upper = j1_s_1 + (dJ1S * 21)
        JPO.Girth2Lower = j1_s_1 + (dJ1S * 1)

        JPO.Girth3Target = JPO.Girth3Source
        j2_s_1 = JPO.Girth3Start
        j2_e_1 = JPO.Girth3End
        dJ2S = (j2_e_1 - j2_s_1) / 58
        JPO.Girth3Upper = j2_s_1 + (dJ2S * 21)
        JPO.Girth3Lower = j2_s_1 + (dJ2S * 1)

        JPO.Girth4Target = JPO.Girth4Source
        j3_s_1 = JPO.Girth4Start
        j3_e_1 = JPO.Girth4End
        dJ3S = (j3_e_1 - j3_s_1) / 58
        JPO.Girth4Upper = j3_s_1 + (dJ3S * 21)
        JPO.Girth4Lower = j3_s_1 + (dJ3S * 1)

        JPO.Girth5Target = JPO.Girth5Source
        jc_s_1 = JPO.Girth5Start
        jc_e_1 = JPO.Girth5End
        dJCS = (jc_e_1 - jc_s_1) / 58
        JPO.Girth5Upper = jc_s_1 + (dJCS * 21)
        JPO.Girth5Lower = jc_s_1 + (dJCS * 1)

        JPO.Girth6Target = JPO.Girth6Source
        jb_s_1 = JPO.Girth6Start
        jb_e_1 = JPO.Girth6End
        dJBS = (jb_e_1 - jb_s_1) / 58
        JPO.Girth6Upper = jb_s_1 + (dJBS * 21)
        JPO.Girth6Lower = jb_s_1 + (dJBS * 1)

        Return Rhino.Commands.Result.Success
    End Function
End Class
End Namespace
