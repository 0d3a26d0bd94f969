Imports BrariRex.BrariRex
Imports Rhino
Imports Rhino.Commands
Imports Rhino.DocObjects
Imports Rhino.Geometry
Imports Rhino.UI

' Ending an edit (EndEdit, ExportLast, ExportInsertParameters), refreshing the last
' (UpdateLast) and sculpting (Sculpt), behind their licence check.
<Collection("UI")>
Public Class EditCommandsTests
    Implements IDisposable

    ' The plug-in is shared by every test: what these tests change on it is put back after each.
    Private _wasInitialized As Boolean?

    Public Sub Dispose() Implements IDisposable.Dispose
        Dim p As BrariRexPlugIn = BrariRexPlugIn.Instance
        If _wasInitialized.HasValue Then p.IsInitialized = _wasInitialized.Value
        p.LicenceType = Nothing
        p.IsSuspended = False
        p.CurrentDocumentSettings = New DocumentSettings()
        Panels.ClosePanel(BrariRexPanel.PanelId)
    End Sub

    ' A set-up plug-in (so the commands do not set it up again) with every part, its backups and a
    ' foot.
    Private Function Prepared(editing As Boolean, Optional licenceType As String = Nothing) As BrariRexPlugIn
        Dim p As BrariRexPlugIn = BrariRexPlugIn.Instance
        p.CurrentDocumentSettings.CurrentlyEditing = editing
        p.CurrentDocumentSettings.ObjectsBeingEdited = New List(Of String)
        p.LicenceType = licenceType
        p.LastActive = New Last() : p.LastActiveBackup = New Last()
        p.InsertActive = New Insert() : p.InsertActiveBackup = New Insert()
        p.BottomActive = New Bottom() : p.SupportActiveBackup = New Bottom()
        p.ForefootActive = New Foot()
        p.IsSuspended = True
        If Not _wasInitialized.HasValue Then _wasInitialized = p.IsInitialized
        p.IsInitialized = True
        OpenedPanel()
        Return p
    End Function

    Private Shared Function Run(s As HostSession, name As String, ByRef result As Result, ParamArray answers As String()) As Integer
        Dim r As Result
        Dim shown As List(Of Shown) = Closing(Sub() r = s.Run(name, answers))
        result = r
        Return MessageBoxes(shown).Count
    End Function

    ' EndEdit works only while a design is being edited: outside an edit it tells so and stops
    ' before comparing anything, leaving the parts as they are. (In an edit it compares the parts
    ' in loops that step by a table entry, zero here, and never end: no test runs them.)
    <Fact>
    Public Sub EndEditOutsideAnEditTellsSoAndStops()
        Dim s As HostSession = BehindTheLicence.Session()
        BehindTheLicence.Run(
            Sub()
                Dim p As BrariRexPlugIn = Prepared(False)
                Dim last As Last = p.LastActive
                Dim r As Result
                Assert.Equal(1, Run(s, "EndEdit", r))
                Assert.Equal(Result.Success, r)
                Assert.False(p.IsSuspended)
                Assert.Same(last, p.LastActive)
            End Sub)
    End Sub

    ' UpdateLast refreshes during an edit only: outside an edit it tells so (one message) and
    ' stops, with the plug-in no longer suspended.
    <Fact>
    Public Sub UpdateLastOutsideAnEditTellsSoAndStops()
        Dim s As HostSession = BehindTheLicence.Session()
        BehindTheLicence.Run(
            Sub()
                Dim p As BrariRexPlugIn = Prepared(False)
                Dim last As Last = p.LastActive
                Dim r As Result
                Assert.Equal(1, Run(s, "UpdateLast", r))
                Assert.False(p.IsSuspended)
                Assert.Same(last, p.LastActive)
            End Sub)
    End Sub

    ' The exports run for the licence type the table names only; while editing they tell so and
    ' stop. ExportLast then only prompts; ExportInsertParameters asks the document tests first,
    ' which read the tables (zero) and find no design, so it tells so and writes nothing.
    <Fact>
    Public Sub ExportsRefuseWhileEditingAndForAnotherLicenceType()
        Dim s As HostSession = BehindTheLicence.Session()
        BehindTheLicence.Run(
            Sub()
                Dim r As Result
                Dim p As BrariRexPlugIn = Prepared(False)
                Assert.Equal(0, Run(s, "ExportLast", r))
                Assert.Equal(Result.Success, r)
                Assert.False(p.IsSuspended)
                p = Prepared(True)
                Assert.Equal(1, Run(s, "ExportLast", r))
                p = Prepared(False, "Insert")
                Assert.Equal(0, Run(s, "ExportLast", r))
                Assert.True(p.IsSuspended)

                p = Prepared(True)
                Assert.Equal(1, Run(s, "ExportInsertParameters", r))
                p = Prepared(False)
                Assert.Equal(1, Run(s, "ExportInsertParameters", r))
                Assert.False(p.IsSuspended)
                p = Prepared(False, "Insert")
                Assert.Equal(0, Run(s, "ExportInsertParameters", r))
                Assert.True(p.IsSuspended)
            End Sub)
    End Sub

    ' Sculpt needs a last whose morph credit is used and that is a SubD; each missing step is told
    ' (one message) and ends the command before any SubD is taken, so the last is not marked as
    ' sculpted.
    <Fact>
    Public Sub SculptTellsEachMissingStepAndStops()
        Dim s As HostSession = BehindTheLicence.Session()
        BehindTheLicence.Run(
            Sub()
                Dim r As Result
                Dim p As BrariRexPlugIn = Prepared(False)
                Assert.Equal(1, Run(s, "Sculpt", r))
                Assert.False(p.LastActive.HasBeenScultped)
                p = Prepared(False)
                p.LastActive.MorphCreditUsed = True
                Assert.Equal(1, Run(s, "Sculpt", r))
                Assert.Equal(Result.Success, r)
                Assert.False(p.LastActive.HasBeenScultped)
            End Sub)
    End Sub

End Class
