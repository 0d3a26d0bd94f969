Imports System.IO
Imports System.Reflection
Imports System.Windows.Forms
Imports BrariRex.BrariRex
Imports Rhino.Commands

' The folder watcher: opened by OpenFolderWatcher (no licence check), it lists the files its
' designer-made watcher reports, on the form's own thread.
<Collection("UI")>
Public Class Dialogs2Tests

    Private Const Projects As String = "C:\Users\operator\OneDrive\Documents\Simplify3D\Projects"

    Private Shared Sub Raise(form As FolderWatcher, handler As String, ParamArray args As Object())
        GetType(FolderWatcher).GetMethod(handler, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public).Invoke(form, args)
    End Sub

    ' The window's Shown handler points the designer's watcher at one fixed projects folder; where
    ' that folder is missing the window still opens and the command ends in Failure.
    <Fact>
    Public Sub OpenFolderWatcherOpensTheWatcherWindow()
        Dim s As HostSession = HostSession.Load(GetType(BrariRexPlugIn).Assembly.Location)
        Dim result As Result = s.Run("OpenFolderWatcher")
        Dim watcher As FolderWatcher = Application.OpenForms.OfType(Of FolderWatcher)().Last()
        Try
            If Directory.Exists(Projects) Then
                Assert.Equal(Result.Success, result)
                Assert.Equal(Projects, watcher.Watcher.Path)
            Else
                Assert.Equal(Result.Failure, result)
                Assert.IsType(Of ArgumentException)(s.LastException)
            End If
            Assert.True(watcher.Visible)
            Assert.Contains(watcher.ActionButton, watcher.Controls.Cast(Of Control)())
            Assert.Contains(watcher.EventList, watcher.Controls.Cast(Of Control)())
            Assert.Same(watcher, watcher.Watcher.SynchronizingObject)
        Finally
            watcher.Close()
            watcher.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub ChangedFilesAreListedByName()
        Using form As New FolderWatcher()
            Raise(form, "watchto", form.Watcher, New FileSystemEventArgs(WatcherChangeTypes.Changed, Path.GetTempPath(), "sole.3mf"))
            Raise(form, "watchto", form.Watcher, New FileSystemEventArgs(WatcherChangeTypes.Changed, Path.GetTempPath(), "last.stl"))
            Assert.Equal(New Object() {"sole.3mf", "last.stl"}, form.EventList.Items.Cast(Of Object)().ToArray())
        End Using
    End Sub

    ' The Action button builds a second watcher on the same fixed folder, reporting name and
    ' attribute changes on pool threads; without that folder it stops before raising events.
    <Fact>
    Public Sub StartingTheWatcherNeedsItsFixedProjectsFolder()
        Using form As New FolderWatcher()
            If Directory.Exists(Projects) Then
                Raise(form, "ActionButton_Click", form.ActionButton, EventArgs.Empty)
                Assert.True(form.watchfolder.EnableRaisingEvents)
                Assert.Equal(NotifyFilters.DirectoryName Or NotifyFilters.FileName Or NotifyFilters.Attributes, form.watchfolder.NotifyFilter)
            Else
                Dim ex As TargetInvocationException = Assert.Throws(Of TargetInvocationException)(Sub() Raise(form, "ActionButton_Click", form.ActionButton, EventArgs.Empty))
                Assert.IsType(Of ArgumentException)(ex.InnerException)
                Assert.False(form.watchfolder.EnableRaisingEvents)
            End If
            Assert.Null(form.watchfolder.SynchronizingObject)
        End Using
    End Sub

End Class
