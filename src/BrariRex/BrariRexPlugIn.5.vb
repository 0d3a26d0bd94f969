Imports Rhino
Imports Rhino.DocObjects
Imports Rhino.FileIO

Namespace BrariRex
Partial Public Class BrariRexPlugIn

    Inherits Rhino.PlugIns.PlugIn

    Protected Overrides Sub ReadDocument(doc As RhinoDoc, archive As BinaryArchiveReader, options As FileReadOptions)
        ' Data is read only when the plug-in is ready and either no archive import is running or
        ' no command is active.
        If BrariRexPlugIn.Instance.IsReady And (Not BrariRexPlugIn.Instance.ImportArchive Or BrariRexPlugIn.Instance.Command Is Nothing) Then
            Dim versionMajor As Integer, versionMinor As Integer
            archive.Read3dmChunkVersion(versionMajor, versionMinor)
            If archive.AtEnd() Then
                Return
            End If

            Dim readMode As String = "toCurrentVersion"
            MainPlugIn = Me

            ' Minor version 1 is rejected, minor 2 or above is read as stored, and anything older
            ' goes through conversion.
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

            Dim isEditMode As Boolean = IsEditing

            ' Modules are read one after another from the same archive, so this order must match
            ' the order they were written; edit mode reads its own set without document settings.
            Dim CommandObjects As Object() = If(Not isEditMode, New Object() {
                (m_set_Last, "LastSettings"),
                (m_opt_Last, "Last"),
                (m_set_Insert, "Insert"),
                (m_opt_Insert, "InsertOption"),
                (m_set_Bottom, "Bottom"),
                (m_opt_Bottom, "BottomOption"),
                (m_set_Foot, "Foot"),
                (m_DocumentSetting, "DocumentSettings")
            }, New Object() {
                (m_edit_Last, "EditLast"),
                (m_edit_opt_Last, "EditLastOption"),
                (m_edit_Insert, "EditInsert"),
                (m_edit_opt_Insert, "EditInsertOption"),
                (m_edit_Bottom, "EditBottom"),
                (m_edit_opt_Bottom, "EditBottomOption"),
                (m_edit_Foot, "EditFoot")
            })

            'Read Modules and Settings
            Dim succeeded As Boolean = True
            For Each CommandObject As Object In CommandObjects
                If readMode = "fromVersionToVersion" Then
                    succeeded = ReadModule(CommandObject.Variable, archive)
                Else
                    succeeded = ReadConvertedModule(archive, CommandObject.Variable)
                End If

                If readMode = "fromVersionToVersion" Then
                    RhinoApp.WriteLine(If(succeeded, "Read document data: " & CommandObject.Variable, "Could not read document data: " & CommandObject.Variable))
                Else
                    RhinoApp.WriteLine(If(succeeded, "Converted document data: " & CommandObject.Variable, "Could not convert document data: " & CommandObject.Variable))
                End If
                ' The first failure stops all reading: later modules, the settings and insert
                ' links, and the preview update are skipped.
                If Not succeeded Then
                    BrariRexPlugIn.Instance.DocumentReadFailed = True
                    If BrariRexPlugIn.Instance.m_UserControl IsNot Nothing Then BrariRexPlugIn.Instance.m_UserControl.MergeOptions.SetIsMerge(False)
                    Return
                End If
            Next

            ' Only data read as stored replaces the current modules; converted data skips this
            ' step.
            If readMode = "fromVersionToVersion" Then
                Try
                    ClearModules()
                    ApplyImportedVersion(doc)
                Catch ex As Exception
                End Try
            End If

            Dim foundObject As RhinoObject = Nothing
            For Each geo As RhinoObject In doc.Objects
                If geo.Name = "BrariRexSetting" Then
                    foundObject = geo
                    Exit For
                End If
            Next
            If foundObject IsNot Nothing Then
                BrariRexPlugIn.Instance.m_DocumentData.LastDataArchiveSet(foundObject.Id)
            End If

            ' Locked and hidden objects are included so an insert that is locked or hidden is
            ' still linked; only the first match is used.
            Dim enumeratorSettings As New ObjectEnumeratorSettings()
            enumeratorSettings.NormalObjects = True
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

            If isEditMode Then ExpandBrariRexSetting(False)

            PreviewModule.PreviewConduit.Update()
        End If

    End Sub

End Class

End Namespace
