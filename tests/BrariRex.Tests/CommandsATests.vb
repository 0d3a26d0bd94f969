Imports BrariRex.BrariRex
Imports Rhino.Commands

' Commands A to E, each created by the host and run from the start: the licence stand-in always
' refuses, so each stops at its licence check, before any prompt, state change or document edit.
<Collection("UI")>
Public Class CommandsATests

    Private Shared Function Session() As HostSession
        Return HostSession.Load(GetType(BrariRexPlugIn).Assembly.Location)
    End Function

    Private Shared Sub StopsAtTheLicence(name As String)
        Dim s As HostSession = Session()
        Assert.NotNull(s.FindCommand(name))
        Rhino.Input.InputScript.Load(New String() {"1", "2"})
        Assert.Equal(Result.Failure, s.Run(name))
        Assert.Null(s.LastException)
        Assert.Equal(2, Rhino.Input.InputScript.Count)
        Assert.Equal(0, s.Doc.Objects.Count)
        Assert.False(BrariRexPlugIn.Instance.CheckLicense())
    End Sub

    <Fact>
    Public Sub BuildInsertStopsAtTheLicence()
        StopsAtTheLicence("solnetiaBuildInsert")
    End Sub

    <Fact>
    Public Sub BlendSurfaceToSurfaceStopsAtTheLicence()
        StopsAtTheLicence("podoblendsurfacetosurface")
    End Sub

    <Fact>
    Public Sub AnalyzePlantarFootScanStopsAtTheLicence()
        StopsAtTheLicence("SolnetiaAnalyzePlantarFootScan")
    End Sub

    <Fact>
    Public Sub CreateHeelPartsStopsAtTheLicence()
        StopsAtTheLicence("CreateHeelParts")
    End Sub

    <Fact>
    Public Sub ChangeParameterWritesNothingWithoutALicence()
        Dim s As HostSession = Session()
        Dim last As New Last()
        last.SubDEdgeLength = 3
        BrariRexPlugIn.Instance.LastActive = last
        Assert.Equal(Result.Failure, s.Run("ChangeParameter", New String() {"SubDEdgeLength", "9"}))
        Assert.Equal(3.0, last.SubDEdgeLength)
        Assert.Equal(2, Rhino.Input.InputScript.Count)
    End Sub

    <Fact>
    Public Sub ActivatebravoTorWithoutItsTermsStopsBeforeAskingForAKey()
        Dim s As HostSession = Session()
        Assert.Equal(Result.Failure, s.Run("ActivatebravoTor", New String() {}))
        Assert.True(TypeOf s.LastException Is UnauthorizedAccessException OrElse TypeOf s.LastException Is System.IO.IOException)
        Assert.Equal("none", s.PlugIn.Settings.GetString("API_Key", "none"))
        Assert.False(BrariRexPlugIn.Instance.CheckLicense())
    End Sub

    <Fact>
    Public Sub ExportbravoTorStopsAtTheLicence()
        StopsAtTheLicence("ExportbravoTor")
    End Sub

End Class
