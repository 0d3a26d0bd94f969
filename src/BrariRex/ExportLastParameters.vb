' Exports two groups of parameters from the plug-in's current last to a text file that the user
' picks. It first checks plug-in readiness, the busy state and the document. It then refreshes the
' curve selection and fills one dictionary from DimensionCollector and another from
' DocumentLookup. Next it sets up and shows a save dialog. When the dialog result matches the
' table value, it writes a header, the document entries, a second header and the measurement
' entries, one key-separator-value line each.
Imports System.IO
Imports System.Windows.Forms
Imports Rhino.Commands
Imports Rhino

Namespace BrariRex
<System.Runtime.InteropServices.Guid("bc0e99bb-aac1-44c1-a839-619c52ead584")> _
Public Class ExportLastParameters
  Inherits Command
  ''' <summary>
  ''' Set only by the constructor, so Instance returns the most recently constructed command, or
  ''' Nothing before any has been created.
  ''' </summary>
  Private Shared _instance As ExportLastParameters
  Public Sub New()
    _instance = Me
  End Sub

  Public Shared ReadOnly Property Instance() As ExportLastParameters
    Get
      Return _instance
    End Get
  End Property

  Public Overrides ReadOnly Property EnglishName() As String
    Get
      Return StringTable.GetString(3565)
    End Get
  End Property

  Protected Overrides Function RunCommand(ByVal doc As RhinoDoc, ByVal mode As RunMode) As Result
    Dim Measurement_To_Export_Parameters As Dictionary(Of String, Double)
    Dim Document_To_Export_Parameters As Dictionary(Of String, Double)
    Dim Measurement_To_Export_File As SaveFileDialog
    Dim Is_Measurement_Busy As Boolean
    Dim Is_Measurement_To_Export_File_Directory_Selected As Boolean

    ' The readiness result is mapped to 1 or 0 and compared with a table value. On a match the
    ' plug-in is prepared, but the command still ends with Failure, so it has to be run again.
    If If(SingletonHolder471.IsReady(SingletonHolder455.GetPlugIn()), 1, 0) = IntTable.GetInt(0) Then
      SingletonHolder472.Prepare(SingletonHolder455.GetPlugIn())
      Return Result.Failure
    End If

    ' These state changes happen before the busy check and stay in place if that check stops the
    ' command.
    SingletonHolder473.SetState(SingletonHolder455.GetPlugIn(), IntTable.GetInt(0) <> 0)
    SingletonHolder475.SetEnabled(SingletonHolder474.GetControl(SingletonHolder455.GetPlugIn().m_UserControl), IntTable.GetInt(2) <> 0)
    Is_Measurement_Busy = SingletonHolder477.IsBusy(SingletonHolder476.GetFlagSource(SingletonHolder455.GetPlugIn()))
    If Is_Measurement_Busy Then
      SingletonHolder478.ShowMessage(StringTable.GetString(3328), CType(IntTable.GetInt(0), MsgBoxStyle), Nothing)
      Return Result.Failure
    End If

    ' VB And does not short-circuit, so all three document checks always run. The command stops
    ' only when every mapped result equals the table value.
    If If(DocumentValidator.Validate(doc), 1, 0) = IntTable.GetInt(0) And If(DocumentCheck.Check(doc), 1, 0) = IntTable.GetInt(0) And If(DocumentTolerancesChecker.Check(doc), 1, 0) = IntTable.GetInt(0) Then
      SingletonHolder478.ShowMessage(StringTable.GetString(3454), CType(IntTable.GetInt(0), MsgBoxStyle), Nothing)
      Return Result.Failure
    End If

    ' The selection is refreshed from the last before both collectors read that same last object.
    CurveSelectionHelper.Update(SingletonHolder479.GetTarget(SingletonHolder455.GetPlugIn()), SingletonHolder456.GetLast(SingletonHolder455.GetPlugIn()), SingletonHolder457.GetModel(SingletonHolder455.GetPlugIn()))
    SingletonHolder505.Update(SingletonHolder456.GetLast(SingletonHolder455.GetPlugIn()))
    Measurement_To_Export_Parameters = DictionaryFactory.Create()
    DimensionCollector.Collect(SingletonHolder456.GetLast(SingletonHolder455.GetPlugIn()), Measurement_To_Export_Parameters)
    Document_To_Export_Parameters = DictionaryFactory.Create()
    DocumentLookup.Fill(SingletonHolder456.GetLast(SingletonHolder455.GetPlugIn()), Document_To_Export_Parameters)
    Measurement_To_Export_File = FileDialogFactory.Create()
    FileDialogDefaultNameSetter.SetFileName(Measurement_To_Export_File, StringTable.GetString(3261))
    FileDialogFilterSetter.SetFilter(Measurement_To_Export_File, IntTable.GetInt(4))
    FileDialogOverwriteSetter.SetOverwritePrompt(Measurement_To_Export_File, IntTable.GetInt(2) <> 0)
    FileDialogTitleSetter.SetTitle(Measurement_To_Export_File, StringTable.GetString(3417))
    ' The dialog result is cast to an integer and compared with a table value. Any other result
    ' skips writing, and the command still returns Success.
    Is_Measurement_To_Export_File_Directory_Selected = CInt(FileDialogResultReader.Show(Measurement_To_Export_File)) = IntTable.GetInt(2)

    If Is_Measurement_To_Export_File_Directory_Selected Then
      ' When the factory yields Nothing, no file content is written and no message is shown.
      Dim writer As StreamWriter = StreamWriterFactory.Create(StreamFactory.Open(Measurement_To_Export_File))
      If writer IsNot Nothing Then
        StreamLineWriter.WriteLine(writer, StringTable.GetString(3228))
        Dim documentEntries As Dictionary(Of String, Double).Enumerator
        Try
          documentEntries = DictionaryEnumeratorFactory.GetEnumerator(Document_To_Export_Parameters)
          While EnumeratorMoveChecker.MoveNext(documentEntries)
            Dim entry As KeyValuePair(Of String, Double) = EnumeratorCurrentReader.GetCurrent(documentEntries)
            ' Entries whose value equals the table double are left out of the file.
            If If(EntryValueReader.GetValue(entry) = IntTable.GetDouble(13), 1, 0) = IntTable.GetInt(0) Then
              StreamLineWriter.WriteLine(writer, TextFormatter2.Concat(EntryKeyReader.GetKey(entry), StringTable.GetString(3324), NumberFormatter.Format(EntryValueReader.GetValue(entry))))
            End If
          End While
        Finally
          documentEntries.Dispose()
        End Try

        ' The second header separates the document block from the measurement block, and both
        ' blocks use the same key-value separator.
        StreamLineWriter.WriteLine(writer, StringTable.GetString(3289))
        Dim measurementEntries As Dictionary(Of String, Double).Enumerator
        Try
          measurementEntries = DictionaryEnumeratorFactory.GetEnumerator(Measurement_To_Export_Parameters)
          While EnumeratorMoveChecker.MoveNext(measurementEntries)
            Dim entry As KeyValuePair(Of String, Double) = EnumeratorCurrentReader.GetCurrent(measurementEntries)
            If If(EntryValueReader.GetValue(entry) = IntTable.GetDouble(13), 1, 0) = IntTable.GetInt(0) Then
              StreamLineWriter.WriteLine(writer, TextFormatter2.Concat(EntryKeyReader.GetKey(entry), StringTable.GetString(3324), NumberFormatter.Format(EntryValueReader.GetValue(entry))))
            End If
          End While
        Finally
          measurementEntries.Dispose()
        End Try
        StreamCloser.Close(writer)
      End If
    End If

    Return Result.Success
  End Function
End Class
End Namespace
