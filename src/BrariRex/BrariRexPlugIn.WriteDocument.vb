' Saves the plug-in's settings into the Rhino document archive when the document is written. Rhino
' asks ShouldCallWriteDocument first, and WriteDocument runs only if it returns True. Both methods
' apply the same gate, which reads a flag from the shared plug-in instance. WriteDocument then
' writes the settings, writes an archive header and configures a JSON serializer. It then writes
' each (value, label) tuple in turn, logging each result and stopping at the first failure.
Imports Newtonsoft.Json

Namespace BrariRex
Partial Public Class BrariRexPlugIn : Inherits Rhino.PlugIns.PlugIn

    ''' <summary>
    ''' WriteDocument reaches the panel through the shared instance's m_UserControl field, not
    ''' through this property, so that it can update the panel after a failed write.
    ''' </summary>
    Public Property UserControl() As BrariRexPanel
        Get
            Return m_UserControl
        End Get
        Set
            m_UserControl = Value
        End Set
    End Property

    Protected Overrides Function ShouldCallWriteDocument(options As Rhino.FileIO.FileWriteOptions) As Boolean
        ' VB's And does not short-circuit, so both GetValue calls always run; the second flag is
        ' turned into 1 or 0 before it is compared with the table entry.
        Dim sn As Boolean = SingletonHolder471.GetValue(SingletonHolder455.GetInstance()) And If(PlugInFlags.GetValue(SingletonHolder455.GetInstance()), 1, 0) = DataTables.GetInt(0)
        If sn Then
            Return DataTables.GetInt(2) <> 0
        Else
            Return False
        End If
    End Function

    Protected Overrides Sub WriteDocument(doc As Rhino.RhinoDoc, archive As Rhino.FileIO.BinaryArchiveWriter, options As Rhino.FileIO.FileWriteOptions)
        ' When the first settings source is Nothing, nothing is written to the archive.
        If LastSettingsSource.GetValue(Me) Is Nothing Then Return

        If SingletonHolder471.GetValue(SingletonHolder455.GetInstance()) And If(PlugInFlags.GetValue(SingletonHolder455.GetInstance()), 1, 0) = DataTables.GetInt(0) Then

            SettingsWriter.Write(Me)

            Dim archiveFlagUnset As Boolean = If(ArchiveFlagReader.GetValue(archive), 1, 0) = DataTables.GetInt(0)
            ' This second value comes from the same single archive read as the line above; when it
            ' is True, the method returns before the header is written.
            Dim archiveFlagSet As Boolean = If(archiveFlagUnset, 1, 0) = DataTables.GetInt(0)
            If archiveFlagSet Then Return

            ArchiveHeaderWriter.Write(archive, DataTables.GetInt(2), DataTables.GetInt(4))

            Dim jsonSettings As JsonSerializerSettings = JsonSettingsFactory.Create()
            JsonSerializerWriter.Write(jsonSettings, JsonConverterFactory.Create())
            JsonFileWriter.Write(jsonSettings, CType(DataTables.GetInt(2), Newtonsoft.Json.Formatting))

            ' The array's size comes from a table entry, and its eight slots are filled through
            ' table-derived indices, each with a tuple of a source value and a label string.
            Dim ar As Object() = New Object(DataTables.GetInt(9) - 1) {}
            ar(DataTables.GetInt(0)) = (LastSettingsSource.GetValue(Me), StringTable.GetString(13342))
            ar(DataTables.GetInt(2)) = (ValueTupleSource.GetValue(Me), StringTable.GetString(13414))
            ar(DataTables.GetInt(4)) = (InsertSettingsSource.GetValue(Me), StringTable.GetString(13431))
            ar(DataTables.GetInt(1)) = (InsertOptionSource.GetValue(Me), StringTable.GetString(13386))
            ar(DataTables.GetInt(5)) = (BottomSettingsSource.GetValue(Me), StringTable.GetString(13401))
            ar(DataTables.GetInt(6)) = (BottomOptionSource.GetValue(Me), StringTable.GetString(13404))
            ar(DataTables.GetInt(7)) = (FootSettingsSource.GetValue(Me), StringTable.GetString(13247))
            ar(DataTables.GetInt(14)) = (DocumentSettingsSource.GetValue(Me), StringTable.GetString(13234))

            Dim writeJson As Boolean = DataTables.GetInt(2) <> 0

            For iArr As Integer = DataTables.GetInt(0) To ar.Length - 1 Step DataTables.GetInt(2)

                Dim o As Object = ar(iArr)

                If writeJson Then
                    ' Once writeJson is False, no further objects are written; CallByName reads
                    ' each tuple's property by name through late binding.
                    writeJson = ObjectWriteResult.Write(Me, CallByName(o, StringTable.GetString(13238), CallType.Get), archive)
                End If

                If writeJson Then
                    ConsoleOutput.WriteLine(ErrorMessageBuilder.Format(StringTable.GetString(13206), CallByName(o, StringTable.GetString(13309), CallType.Get)))
                Else
                    ConsoleOutput.WriteLine(ErrorMessageBuilder.Format(StringTable.GetString(13303), CallByName(o, StringTable.GetString(13309), CallType.Get)))

                    ' On the first failure, the shared instance is flagged, the panel is updated
                    ' if one exists, and the method returns, so the remaining tuples are never
                    ' written.
                    SingletonHolder473.SetValue(SingletonHolder455.GetInstance(), DataTables.GetInt(2) <> 0)

                    If SingletonHolder455.GetInstance().m_UserControl IsNot Nothing Then
                        SingletonHolder475.SetValue(SingletonHolder474.GetValue(SingletonHolder455.GetInstance().m_UserControl), DataTables.GetInt(0) <> 0)
                    End If

                    Return
                End If

            Next
        End If

    End Sub

End Class
End Namespace
