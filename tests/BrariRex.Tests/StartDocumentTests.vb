Imports System.Windows.Forms
Imports BrariRex.BrariRex
Imports Rhino.Commands
Imports Rhino.UI

' Jobs run from the program's start (the panel opened first) find the document
' settings' layers in their document, the plug-in's document and its holders.
<Collection("UI")>
Public Class StartDocumentTests

    ' Runs the commands in a new session behind the licence, closing the windows they open.
    Private Shared Function Started(ParamArray names As String()) As HostSession
        Dim s As HostSession = BehindTheLicence.Session()
        BehindTheLicence.Run(Sub() Closing(Sub() Array.ForEach(names, Sub(n) s.Run(n, New String() {}))))
        For Each f As MainForm In Application.OpenForms.OfType(Of MainForm)().ToList()
            f.Close()
        Next
        Return s
    End Function

    ' A new build initializes the plug-in on the document's layers and opens the main form.
    <Fact>
    Public Sub NewBuildAfterOpenPanelFindsItsLayersInTheDocument()
        Try
            Dim s As HostSession = Started("OpenPanel", "NewBuild")
            Assert.Null(s.LastException)
            Assert.Contains(BrariRexPlugIn.Instance.CurrentDocumentSettings.LayerLastCurves, s.Doc.Layers)
        Finally
            Panels.ClosePanel(BrariRexPanel.PanelId)
        End Try
    End Sub

    ' A build button pressed before any command initializes the plug-in on the session's document.
    <Fact>
    Public Sub BuildButtonBeforeAnyCommandWorksOnTheSessionsDocument()
        Try
            Dim s As HostSession = Started("OpenPanel")
            Dim panel As BrariRexPanel = BrariRexPlugIn.Instance.m_UserControl
            Dim shown As List(Of Shown) = Nothing
            BehindTheLicence.Run(Sub() shown = Closing(Sub() GetType(BrariRexPanel).GetMethod("RunFirstCommand", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(panel, {Nothing, EventArgs.Empty})))
            Assert.Same(s.Doc, BrariRexPlugIn.Instance.Doc)
            Assert.Single(MessageBoxes(shown))
        Finally
            Panels.ClosePanel(BrariRexPanel.PanelId)
        End Try
    End Sub

    ' Morph as the first command finds the plug-in's last and reports the missing curve pair.
    <Fact>
    Public Sub MorphRunFirstFindsThePlugInsLast()
        Dim r As Result
        Dim s As HostSession = BehindTheLicence.Session()
        BehindTheLicence.Run(Sub() r = s.Run("Morph", New String() {}))
        Assert.Null(s.LastException)
        Assert.Equal(Result.Nothing, r)
    End Sub

End Class
