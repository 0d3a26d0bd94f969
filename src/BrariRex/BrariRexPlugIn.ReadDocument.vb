' Restores the plug-in's saved modules and settings from a document's plug-in chunk when Rhino
' reads a file. ReadDocument checks the chunk version to pick a reader, then fills a fixed list of
' objects, either the working ones or, in edit mode, their edit counterparts, one after another
' from the same archive. After all of them are read, it links the document's settings object and
' first insert object to m_DocumentData and clears the preview. A failed read suspends the plug-in
' instead.
Imports Rhino
Imports Rhino.DocObjects
Imports Rhino.FileIO

Namespace BrariRex
Partial Public Class BrariRexPlugIn

    Inherits Rhino.PlugIns.PlugIn

    ''' <summary>
    ''' Receives the ids of the "BrariRexSetting" and "BrariRexInsert" objects found at the end of
    ''' ReadDocument.
    ''' </summary>
    Public m_DocumentData As New DocumentData()

    ''' <summary>
    ''' The plug-in's command that is running now, or Nothing when none is.
    ''' </summary>
    Public ReadOnly Property Command As Rhino.Commands.Command
        Get
            ' GUIDs of the commands that are running now; the first of this plug-in's commands
            ' found among them is returned.
            Dim running As Guid() = Rhino.Commands.Command.GetCommandStack()
            Return GetCommands().FirstOrDefault(Function(c) running.Contains(c.Id))
        End Get
    End Property

    Protected Overrides Sub ReadDocument(doc As RhinoDoc, archive As BinaryArchiveReader, options As FileReadOptions)
        ' Data is read only once the plug-in is initialized, and then only when parameters are not
        ' being imported or none of its commands is running. VB's And/Or evaluate both sides, so
        ' Command is always queried.
        If BrariRexPlugIn.Instance.IsInitialized And (Not BrariRexPlugIn.Instance.ImportingParameters Or BrariRexPlugIn.Instance.Command Is Nothing) Then
            Dim versionMajor As Integer, versionMinor As Integer
            archive.Read3dmChunkVersion(versionMajor, versionMinor)
            ' An empty chunk holds no module data, so nothing is read or changed.
            If archive.AtEnd() Then
                Return
            End If

            Dim readMode As String = "toCurrentVersion"
            Instance = Me

            ' Version 1.2 takes the JSON reader, 1.1 is refused, and 1.0 or 0.x takes the old
            ' reader.
            If versionMajor >= 1 And versionMinor >= 1 Then
                If versionMinor = 1 Then
                    MsgBox("The BrariRex data in this document cannot be read by this version.", MsgBoxStyle.OkOnly)
                    Return
                Else
                    readMode = "fromVersionToVersion"
                End If
            Else
                readMode = "toCurrentVersion"
            End If

            ' Edit mode swaps in a separate set of objects, so reading a file never overwrites the
            ' working modules while they are being edited.
            Dim isEditMode As Boolean = CurrentDocumentSettings.CurrentlyEditing

            ' Each pair is an object to fill and the label printed for it. All of them read from
            ' one archive in this order, so reordering would hand one module's data to another.
            Dim CommandObjects As Object() = If(Not isEditMode, New Object() {
                (LastActive, "LastSettings"),
                (LastPrototype, "Last"),
                (InsertActive, "Insert"),
                (InsertPrototype, "InsertOption"),
                (BottomActive, "Bottom"),
                (BottomPrototype, "BottomOption"),
                (ForefootActive, "Foot"),
                (CurrentDocumentSettings, "DocumentSettings")
            }, New Object() {
                (LastActiveBackup, "EditLast"),
                (LastBlank, "EditLastOption"),
                (InsertActiveBackup, "EditInsert"),
                (InsertBlank, "EditInsertOption"),
                (SupportActiveBackup, "EditBottom"),
                (SupportBlank, "EditBottomOption"),
                (ForefootPrototype, "EditFoot")
            })

            'Read Modules and Settings
            Dim succeeded As Boolean = True
            For Each CommandObject As Object In CommandObjects
                If readMode = "fromVersionToVersion" Then
                    succeeded = ReadJsonApproach(CommandObject.Item1, archive)
                Else
                    succeeded = ReadOldApproachHelper(archive, CommandObject.Item1)
                End If

                If readMode = "fromVersionToVersion" Then
                    RhinoApp.WriteLine(If(succeeded, "Read document data: " & CommandObject.Item2, "Could not read document data: " & CommandObject.Item2))
                Else
                    RhinoApp.WriteLine(If(succeeded, "Converted document data: " & CommandObject.Item2, "Could not convert document data: " & CommandObject.Item2))
                End If
                ' The first failure stops all reading: later modules, the settings and insert
                ' links, and the preview clearing are skipped.
                If Not succeeded Then
                    ' Suspends the plug-in and disables the panel's parent control, if a panel
                    ' exists.
                    BrariRexPlugIn.Instance.IsSuspended = True
                    If BrariRexPlugIn.Instance.m_UserControl IsNot Nothing Then BrariRexPlugIn.Instance.m_UserControl.Parent.Enabled = False
                    Return
                End If
            Next

            If readMode = "fromVersionToVersion" Then
                Try
                    ' Any exception here is swallowed, so the lookups below still run.
                    GetGeometryFromStoredString()
                    GetIDFromDocObjectName(doc)
                Catch ex As Exception
                End Try
            End If

            Dim foundObject As RhinoObject = Nothing
            ' Only the first object with this exact name is used.
            For Each geo As RhinoObject In doc.Objects
                If geo.Name = "BrariRexSetting" Then
                    foundObject = geo
                    Exit For
                End If
            Next
            If foundObject IsNot Nothing Then
                BrariRexPlugIn.Instance.m_DocumentData.LastDataArchiveSet(foundObject.Id)
            End If

            Dim enumeratorSettings As New ObjectEnumeratorSettings()
            enumeratorSettings.NormalObjects = True
            ' Locked and hidden objects are included, so the insert is found even if the user hid
            ' or locked it. Only the first match is kept.
            enumeratorSettings.LockedObjects = True
            enumeratorSettings.HiddenObjects = True
            enumeratorSettings.NameFilter = "BrariRexInsert"
            Dim objectEnum As IEnumerable(Of RhinoObject) = doc.Objects.GetObjectList(enumeratorSettings)
            foundObject = Nothing
            For Each [object] As RhinoObject In objectEnum
                foundObject = [object]
                Exit For
            Next
            If foundObject IsNot Nothing Then
                BrariRexPlugIn.Instance.m_DocumentData.InitialInsertCode(foundObject.Id)
            End If

            If isEditMode Then BrariRexPanel.SidePanelButtonEnableStatusChange(False)

            ' Any preview left over from the previous document is removed.
            PreviewModule.PreviewConduit.ClearPreview()
        End If

    End Sub

End Class

End Namespace
