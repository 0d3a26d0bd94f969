Imports BrariRex.BrariRex
Imports Rhino
Imports Rhino.Commands
Imports Rhino.Geometry

' ChangeClippingPlane (stops at its licence check), Testing (no licence check: its prompt, then the
' cage mesh) and Last.BuildMesh, the cage mesh's rule.
<Collection("UI")>
Public Class Issue14Tests

    Private Shared Function Session() As HostSession
        Return HostSession.Load(GetType(BrariRexPlugIn).Assembly.Location)
    End Function

    <Fact>
    Public Sub ChangeClippingPlaneStopsAtTheLicenceAndLeavesTheClippingPlaneAlone()
        Dim s As HostSession = Session()
        Dim p As BrariRexPlugIn = BrariRexPlugIn.Instance
        Dim earlier As DocumentSettings = p.CurrentDocumentSettings
        p.CurrentDocumentSettings = New DocumentSettings() With {.ClippingPlaneName = "X"}
        Try
            Assert.NotNull(s.FindCommand("SolnetiaChangeClippingPlane"))
            Rhino.Input.InputScript.Load(New String() {"1"})
            Assert.Equal(Result.Failure, s.Run("SolnetiaChangeClippingPlane"))
            Assert.Null(s.LastException)
            Assert.Equal("X", p.CurrentDocumentSettings.ClippingPlaneName)
            Assert.Equal(1, Rhino.Input.InputScript.Count)
            Assert.Equal(0, s.Doc.Objects.Count)
        Finally
            p.CurrentDocumentSettings = earlier
        End Try
    End Sub

    <Fact>
    Public Sub ReportErrorWritesTheMessageToTheCommandLine()
        Dim earlier As IO.TextWriter = Console.Out
        Dim w As New IO.StringWriter()
        Console.SetOut(w)
        Try
            Call New DocumentSettings().ReportError("no clipping plane")
        Finally
            Console.SetOut(earlier)
        End Try
        Assert.Equal("no clipping plane", w.ToString().Trim())
    End Sub

    <Fact>
    Public Sub TestingTakesOnePickAndBuildsTheCageBeforeTouchingTheDocument()
        Dim s As HostSession = Session()
        Dim p As BrariRexPlugIn = BrariRexPlugIn.Instance
        Dim earlier As Last = p.LastActive
        p.LastActive = New Last()
        Try
            Dim attributes As New DocObjects.ObjectAttributes()
            attributes.Name = "target"
            Dim id As Guid = s.Doc.Objects.AddPoint(New Point3d(1, 2, 3), attributes)
            Rhino.Input.InputScript.Load(New String() {"target", "left over"})
            s.Run("Testing")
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
