Imports BrariRex.BrariRex
Imports Rhino
Imports Rhino.Commands
Imports Rhino.Geometry
Imports Rhino.UI

' ChangeClippingPlane behind its licence check, Testing (no licence check) and Last.BuildMesh, the
' cage mesh's rule.
<Collection("UI")>
Public Class ClippingPlaneAndCageTests

    ' With no clipping plane named, the command reports its settings line and then the missing
    ' name (both hidden texts, so two empty lines), resumes the plug-in and succeeds; its script is
    ' a hidden text too, so it runs nothing.
    <Fact>
    Public Sub ChangeClippingPlaneReportsTheMissingClippingPlaneAndResumesThePlugIn()
        Dim s As HostSession = BehindTheLicence.Session()
        BehindTheLicence.Run(
            Sub()
                Dim p As BrariRexPlugIn = BrariRexPlugIn.Instance
                p.CurrentDocumentSettings = New DocumentSettings()
                Panels.ClosePanel(BrariRexPanel.PanelId)
                Panels.OpenPanel(BrariRexPanel.PanelId)
                Dim earlier As IO.TextWriter = Console.Out
                Dim w As New IO.StringWriter()
                Try
                    p.IsSuspended = True
                    p.m_UserControl.Parent.Enabled = False
                    Console.SetOut(w)
                    Assert.Equal(Result.Success, s.Run("ChangeClippingPlane", New String() {}))
                    Console.SetOut(earlier)
                    Assert.Equal(Environment.NewLine & Environment.NewLine, w.ToString())
                    Assert.False(p.IsSuspended)
                    Assert.True(p.m_UserControl.Parent.Enabled)
                    Assert.Null(p.CurrentDocumentSettings.ClippingPlaneName)
                    Assert.Equal(0, s.Doc.Objects.Count)
                Finally
                    Console.SetOut(earlier)
                    Panels.ClosePanel(BrariRexPanel.PanelId)
                End Try
            End Sub)
    End Sub

    <Fact>
    Public Sub TestingTakesOnePickAndBuildsTheCageBeforeTouchingTheDocument()
        Dim s As HostSession = BehindTheLicence.Session()
        Dim p As BrariRexPlugIn = BrariRexPlugIn.Instance
        Dim earlier As Last = p.LastActive
        p.LastActive = New Last()
        Try
            Dim attributes As New DocObjects.ObjectAttributes()
            attributes.Name = "target"
            Dim id As Guid = s.Doc.Objects.AddPoint(New Point3d(1, 2, 3), attributes)
            s.Run("Testing", New String() {"target", "left over"})
            ' One answer is taken. The cage mesh is built from the active last; the slot array after
            ' it is sized by the hidden number table, whose stand-in gives no slots, so the command
            ' stops there, before the cage edit adds anything or the document is saved.
            Assert.Equal(1, Rhino.Input.InputScript.Count)
            Assert.IsType(Of IndexOutOfRangeException)(s.LastException)
            Assert.Equal(1, s.Doc.Objects.Count)
            Assert.Equal(id, s.Doc.Objects.First().Id)
        Finally
            Rhino.Input.InputScript.Load(Nothing)
            p.LastActive = earlier
        End Try
    End Sub

    <Fact>
    Public Sub BuildMeshKeepsThePointsInArgumentOrderWith24QuadsAnd4Triangles()
        Dim p(26) As Point3d
        For i As Integer = 0 To 26
            p(i) = New Point3d(i Mod 3, (i \ 3) Mod 3, i \ 9)
        Next
        Dim m As Mesh = New Last().BuildMesh(p(0), p(1), p(2), p(3), p(4), p(5), p(6), p(7), p(8), p(9), p(10), p(11), p(12), p(13), p(14), p(15), p(16), p(17), p(18), p(19), p(20), p(21), p(22), p(23), p(24), p(25), p(26))
        Assert.Equal(27, m.Vertices.Count)
        For i As Integer = 0 To 26
            Assert.Equal(p(i), CType(m.Vertices(i), Point3d))
        Next
        Assert.Equal(28, m.Faces.Count)
        Assert.Equal(24, m.Faces.Where(Function(f) f.IsQuad).Count())
        Assert.Equal(4, m.Faces.Where(Function(f) f.IsTriangle).Count())
        ' The first face joins p1, p9, p10 and p2 in that order.
        Assert.Equal(New MeshFace(0, 8, 9, 1), m.Faces(0))
        Assert.Equal(27, m.Normals.Count)
    End Sub

End Class
