' Exports one dictionary of support parameters from the plug-in's data object to a text file that
' the user picks. It passes the same readiness, text, busy and document gates as the other export
' commands. It then converts curve data from the current last using that data object and fills the
' dictionary from the same object. Finally it writes a header and one key-separator-value line per
' kept entry.
Imports System.IO
Imports System.Windows.Forms
Imports Rhino.Commands
Imports Rhino

Namespace BrariRex
Public Class ExportSupportParameters
  Inherits Command

  ''' <summary>
  ''' Set only by the constructor, so Instance returns the latest command or Nothing before
  ''' construction.
  ''' </summary>
  Private Shared _instance As ExportSupportParameters
  Public Sub New()
    _instance = Me
  End Sub

  Public Shared ReadOnly Property Instance() As ExportSupportParameters
    Get
      Return _instance
    End Get
  End Property

  Public Overrides ReadOnly Property EnglishName() As String
    Get
      Return StringTable.GetString(3313)
    End Get
  End Property

  Protected Overrides Function RunCommand(ByVal doc As RhinoDoc, ByVal mode As RunMode) As Result
    Dim Meh_Save_Parameter_Dictionary As Dictionary(Of String, Double)
    Dim Measurement_To_Export_File As SaveFileDialog
    Dim Is_Support_Busy As Boolean
    Dim Is_Measurement_To_Export_File_Directory_Selected As Boolean

    ' A plug-in that is not ready is not prepared here; the command just returns Failure.
    If If(SingletonHolder471.IsReady(SingletonHolder455.GetPlugIn()), 1, 0) = IntTable.GetInt(0) Then
      Return Result.Failure
    End If

    ' When the comparison result differs from the table value, the command ends with Success and
    ' exports nothing.
    If SingletonHolder574.CompareText(SingletonHolder573.GetText(SingletonHolder455.GetPlugIn()), StringTable.GetString(3128), IntTable.GetInt(0) <> 0) <> IntTable.GetInt(0) Then
      Return Result.Success
    End If

    ' These state changes remain in place if the busy check below stops the command.
    SingletonHolder473.SetState(SingletonHolder455.GetPlugIn(), IntTable.GetInt(0) <> 0)
    SingletonHolder475.SetEnabled(SingletonHolder474.GetControl(SingletonHolder455.GetPlugIn().m_UserControl), IntTable.GetInt(2) <> 0)
    Is_Support_Busy = SingletonHolder477.IsBusy(SingletonHolder476.GetFlagSource(SingletonHolder455.GetPlugIn()))
    If Is_Support_Busy Then
      SingletonHolder478.ShowMessage(StringTable.GetString(1572), CType(IntTable.GetInt(0), MsgBoxStyle), Nothing)
      Return Result.Failure
    End If

    ' All three checks always run, because VB And evaluates both sides, and the command stops only
    ' when every mapped result equals the table value.
    If If(DocumentValidator.Validate(doc), 1, 0) = IntTable.GetInt(0) And If(DocumentCheck.Check(doc), 1, 0) = IntTable.GetInt(0) And If(DocumentTolerancesChecker.Check(doc), 1, 0) = IntTable.GetInt(0) Then
      SingletonHolder478.ShowMessage(StringTable.GetString(1642), CType(IntTable.GetInt(0), MsgBoxStyle), Nothing)
      Return Result.Failure
    End If

    CurveSelectionHelper.Update(SingletonHolder479.GetTarget(SingletonHolder455.GetPlugIn()), SingletonHolder456.GetLast(SingletonHolder455.GetPlugIn()), SingletonHolder457.GetModel(SingletonHolder455.GetPlugIn()))
    ' The conversion receives the data object that ResultFiller reads next, so the dictionary
    ' reflects that object after conversion.
    CurveConverter.Convert(SingletonHolder535.GetData(SingletonHolder455.GetPlugIn()), SingletonHolder456.GetLast(SingletonHolder455.GetPlugIn()))
    Meh_Save_Parameter_Dictionary = DictionaryFactory.Create()
    ResultFiller.Fill(SingletonHolder535.GetData(SingletonHolder455.GetPlugIn()), Meh_Save_Parameter_Dictionary)
    Measurement_To_Export_File = FileDialogFactory.Create()
    FileDialogDefaultNameSetter.SetFileName(Measurement_To_Export_File, StringTable.GetString(1469))
    FileDialogFilterSetter.SetFilter(Measurement_To_Export_File, IntTable.GetInt(4))
    FileDialogOverwriteSetter.SetOverwritePrompt(Measurement_To_Export_File, IntTable.GetInt(2) <> 0)
    FileDialogTitleSetter.SetTitle(Measurement_To_Export_File, StringTable.GetString(1442))
    ' Only a dialog result that matches the table value leads to writing. Otherwise the command
    ' returns Success with no file.
    Is_Measurement_To_Export_File_Directory_Selected = CInt(FileDialogResultReader.Show(Measurement_To_Export_File)) = IntTable.GetInt(2)

    If Is_Measurement_To_Export_File_Directory_Selected Then
      Dim writer As StreamWriter = StreamWriterFactory.Create(StreamFactory.Open(Measurement_To_Export_File))
      If writer IsNot Nothing Then
        StreamLineWriter.WriteLine(writer, StringTable.GetString(1413))
        Dim parameterEntries As Dictionary(Of String, Double).Enumerator
        Try
          parameterEntries = DictionaryEnumeratorFactory.GetEnumerator(Meh_Save_Parameter_Dictionary)
          While EnumeratorMoveChecker.MoveNext(parameterEntries)
            Dim entry As KeyValuePair(Of String, Double) = EnumeratorCurrentReader.GetCurrent(parameterEntries)
            ' Entries whose value equals the table double are skipped.
            If If(EntryValueReader.GetValue(entry) = IntTable.GetDouble(13), 1, 0) = IntTable.GetInt(0) Then
              StreamLineWriter.WriteLine(writer, TextFormatter2.Concat(EntryKeyReader.GetKey(entry), StringTable.GetString(1507), NumberFormatter.Format(EntryValueReader.GetValue(entry))))
            End If
          End While
        Finally
          parameterEntries.Dispose()
        End Try
        StreamCloser.Close(writer)
      End If
    End If

    Return Result.Success
  End Function

End Class
End Namespace
