' Watches a fixed project folder and reports changes. The button replaces any earlier
' FileSystemWatcher with a new one: creates, changes and deletes go to OnChanged, and renames go
' to logrename, each showing a message box. A second watcher, Watcher, gets the same path when the
' form is shown and adds changed names to EventList. Closing the form stops and disposes the
' button's watcher.
Imports System.IO
Imports System.Drawing.Printing
Imports Rhino.UI
Imports Rhino.PlugIns

Public Class FolderWatcher
	Public watchfolder As FileSystemWatcher

	Private Sub ActionButton_Click(sender As Object, e As EventArgs) Handles ActionButton.Click

		' Disposing any earlier watcher keeps repeated clicks from stacking watchers that would
		' show duplicate messages.
		If watchfolder IsNot Nothing Then
			watchfolder.EnableRaisingEvents = False
			watchfolder.Dispose()
		End If
		watchfolder = New FileSystemWatcher()
		watchfolder.Path = "C:\Users\operator\OneDrive\Documents\Simplify3D\Projects"

		' Changed fires only for attribute edits, since LastWrite and Size are not in the filter.
		watchfolder.NotifyFilter = NotifyFilters.DirectoryName
		watchfolder.NotifyFilter = watchfolder.NotifyFilter Or NotifyFilters.FileName
		watchfolder.NotifyFilter = watchfolder.NotifyFilter Or NotifyFilters.Attributes

		'	Add File System Watcher events to the list
		AddHandler watchfolder.Created, AddressOf OnChanged
		AddHandler watchfolder.Changed, AddressOf OnChanged
		AddHandler watchfolder.Deleted, AddressOf OnChanged
		AddHandler watchfolder.Renamed, AddressOf logrename

		watchfolder.EnableRaisingEvents = True
	End Sub

	''' <summary>
	''' This runs on a thread-pool thread rather than the UI thread, and MsgBox blocks it until the
	''' box is dismissed.
	''' </summary>
	Private Sub OnChanged(a As Object, b As FileSystemEventArgs)
		If b.ChangeType = WatcherChangeTypes.Changed Then

			Dim done As MsgBoxResult = MsgBox("File " & b.Name & " was changed!")
		End If

		If b.ChangeType = WatcherChangeTypes.Created Then
			MsgBox("File " & b.Name & " was createed!")
		End If

		If b.ChangeType = WatcherChangeTypes.Deleted Then
			MsgBox("File " & b.Name & " was deleted!")
			Return
		End If

	End Sub

	Public Sub logrename(source As Object, e As RenamedEventArgs)
		MsgBox("File " & e.OldName & " renamed to " & e.FullPath & "!")

	End Sub

	Public Sub agent_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
		Watcher.Path = "C:\Users\operator\OneDrive\Documents\Simplify3D\Projects"
	End Sub

	Private Sub watchto(a As Object, b As FileSystemEventArgs) Handles Watcher.Changed
		EventList.Items.Add($"{b.Name}")
	End Sub

	Private Sub FolderWatcher_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
		If watchfolder IsNot Nothing Then
			watchfolder.EnableRaisingEvents = False
			watchfolder.Dispose()
			watchfolder = Nothing
		End If
	End Sub
End Class
