Imports BrariRex.BrariRex
Imports Rhino
Imports Rhino.Commands
Imports Rhino.DocObjects
Imports Rhino.Geometry
Imports Rhino.UI
Imports System.Windows.Forms

' Part #36: a new last from the start (NewBuild, NewBuildScriptable and the main form's document
' command), through the host session, behind the licence check.
<Collection("UI")>
Public Class Part36Tests

    ' The document as a template leaves it: each layer the document settings name stands in the
    ' document (nothing in the build creates them; the host's template does).
    Friend Shared Sub WithLayers(s As HostSession, settings As DocumentSettings)
        For Each prop As Reflection.PropertyInfo In GetType(DocumentSettings).GetProperties()
            If prop.PropertyType Is GetType(Layer) Then
                Dim index As Integer = s.Doc.Layers.Add(New Layer() With {.Name = prop.Name})
                prop.SetValue(settings, s.Doc.Layers(index))
            End If
        Next
    End Sub

    ' Runs a command with the panel open and the plug-in's settings and layers in place; returns the
    ' windows it showed (closed), the main form left open is closed too.
    Private Shared OpenedForms As New List(Of MainForm)

    Private Shared Function RunWithPanel(s As HostSession, name As String, Optional answers As String() = Nothing) As List(Of Shown)
        Dim p As BrariRexPlugIn = BrariRexPlugIn.Instance
        p.CurrentDocumentSettings = New DocumentSettings()
        WithLayers(s, p.CurrentDocumentSettings)
        OpenedPanel()
        Try
            Return Closing(Sub() If answers Is Nothing Then s.Run(name) Else s.Run(name, answers))
        Finally
            OpenedForms.Clear()
            For Each f As MainForm In Application.OpenForms.OfType(Of MainForm)().ToList()
                OpenedForms.Add(f)
                f.Close()
            Next
            Panels.ClosePanel(BrariRexPanel.PanelId)
        End Try
    End Function

    ' The job: a new build replaces the plug-in's last, insert and bottom with new ones, keeps a
    ' clone of each as its backup, and opens the main form with the new last's values.
    <Fact>
    Public Sub NewBuildStartsANewLastInsertAndBottom()
        Dim s As HostSession = BehindTheLicence.Session()
        BehindTheLicence.Run(
            Sub()
                Dim p As BrariRexPlugIn = BrariRexPlugIn.Instance
                p.LastActive = New Last() With {.Length = 270}
                Dim oldLast As Last = p.LastActive
                Dim shown As List(Of Shown) = RunWithPanel(s, "NewBuild")
                Assert.Null(s.LastException)
                Assert.NotSame(oldLast, p.LastActive)
                Assert.Equal(0, p.LastActive.Length)
                Assert.NotNull(p.InsertActive)
                Assert.NotNull(p.BottomActive)
                Assert.NotSame(p.LastActive, p.LastActiveBackup)
                Assert.NotSame(p.InsertActive, p.InsertActiveBackup)
                Assert.NotSame(p.BottomActive, p.SupportActiveBackup)
                Dim form As MainForm = Assert.Single(OpenedForms)
                Assert.Equal("0", form._textBox1.Text)
            End Sub)
    End Sub
End Class
