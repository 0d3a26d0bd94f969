Imports System.Windows.Forms
Imports BrariRex.BrariRex
Imports Rhino.Commands

' Commands N to Z, each created by the host and run from the start: the licence stand-in always
' refuses, so each licensed command stops at its check, before any prompt, state change or edit.
<Collection("UI")>
Public Class CommandsB2Tests

    Private Shared Function Session() As HostSession
        Return HostSession.Load(GetType(BrariRexPlugIn).Assembly.Location)
    End Function

    Private Shared Function StopsAtTheLicence(name As String) As HostSession
        Dim s As HostSession = Session()
        Assert.NotNull(s.FindCommand(name))
        Rhino.Input.InputScript.Load(New String() {"1", "2"})
        s.Run(name)
        Assert.Null(s.LastException)
        Assert.Equal(2, Rhino.Input.InputScript.Count)
        Assert.Equal(0, s.Doc.Objects.Count)
        Assert.False(BrariRexPlugIn.Instance.CheckLicense())
        Return s
    End Function

    <Fact>
    Public Sub OptionsStopAtTheLicenceWithoutResettingOrOpeningTheDialog()
        BrariRexPlugIn.Instance.IsInitialized = True
        StopsAtTheLicence("openbravotoroptions")
        Assert.True(BrariRexPlugIn.Instance.IsInitialized)
        Assert.DoesNotContain(Application.OpenForms.Cast(Of Form)(), Function(f) TypeOf f Is OptionsForm)
        BrariRexPlugIn.Instance.IsInitialized = False
    End Sub

    <Fact>
    Public Sub ToggleThongSlotInclusionLeavesTheLastUnchangedWithoutALicence()
        Dim last As New Last()
        last.IncludeThongSlot = True
        BrariRexPlugIn.Instance.LastActive = last
        StopsAtTheLicence("ToggleThongSlotInclusion")
        Assert.True(last.IncludeThongSlot)
    End Sub

    <Fact>
    Public Sub NameObjectsInDocStopsAtTheLicenceBeforeThePick()
        Dim s As HostSession = Session()
        Dim id As Guid = s.Doc.Objects.AddPoint(New Rhino.Geometry.Point3d(1, 2, 3))
        Rhino.Input.InputScript.Load(New String() {id.ToString()})
        s.Run("nameobjectsindoc")
        Assert.Null(s.LastException)
        Assert.Equal(1, Rhino.Input.InputScript.Count)
        Assert.True(String.IsNullOrEmpty(s.Doc.Objects.FindId(id).Attributes.Name))
    End Sub

    <Fact>
    Public Sub OpenFolderWatcherOpensTheWatcherWithoutALicenceAndFailsWhereItsFolderIsMissing()
        Dim s As HostSession = Session()
        Dim before As Integer = Application.OpenForms.OfType(Of FolderWatcher)().Count()
        ' The watcher starts on a fixed folder as it is shown; on a machine without that folder
        ' the watcher refuses it, after the window has opened.
        Dim r As Result = s.Run("OpenFolderWatcher", New String() {})
        Dim opened As List(Of FolderWatcher) = Application.OpenForms.OfType(Of FolderWatcher)().ToList()
        Assert.Equal(before + 1, opened.Count)
        If r <> Result.Success Then Assert.IsType(Of ArgumentException)(s.LastException)
        For Each w As FolderWatcher In opened
            w.Close()
        Next
    End Sub

End Class
