' Writes one of two Boolean values to the current Last, depending on the answer to a message box.
' After the license gate, it returns quietly unless a plug-in text compares to a string-table
' entry as required. It then runs the panel updates, the empty-settings check and the preparation
' sequence also used by the material-thickness command, and only after those asks the user.
Imports Rhino
Imports Rhino.Commands

Namespace BrariRex
Public Class ToggleThongSlotInclusion
    Inherits Command

    Private Shared _instance As ToggleThongSlotInclusion

    Public Sub New()
        _instance = Me
    End Sub

    Public Shared ReadOnly Property Instance As ToggleThongSlotInclusion
        Get
            Return _instance
        End Get
    End Property

    Public Overrides ReadOnly Property EnglishName As String
        Get
            Return StringTable.GetString(21245)
        End Get
    End Property

    Protected Overrides Function RunCommand(doc As RhinoDoc, mode As RunMode) As Result

        Dim notLicensed As Boolean = If(SingletonHolder471.IsLicensed(SingletonHolder455.GetPlugIn()), 1, 0) = DataTables.GetInt(0)
        If notLicensed Then
            SingletonHolder472.ShowLicenseMessage(SingletonHolder455.GetPlugIn())
            Return CType(DataTables.GetInt(1), Result)
        End If

        ' A Compare result different from the table integer ends the command with Result.Success,
        ' before any panel change or message.
        Dim modeDiffers As Boolean = SingletonHolder574.Compare(SingletonHolder573.GetText(SingletonHolder455.GetPlugIn()), StringTable.GetString(21075), DataTables.GetInt(0) <> 0) <> DataTables.GetInt(0)
        If modeDiffers Then
            Return Result.Success
        End If

        SingletonHolder473.SetPanelState(SingletonHolder455.GetPlugIn(), DataTables.GetInt(0) <> 0)
        SingletonHolder475.SetChecked(SingletonHolder474.GetButton(SingletonHolder455.GetPlugIn().m_UserControl), DataTables.GetInt(2) <> 0)

        Dim settingsEmpty As Boolean = SingletonHolder477.IsEmpty(SingletonHolder476.GetDocumentSettings(SingletonHolder455.GetPlugIn()))
        If settingsEmpty Then
            ' This settings message passes Nothing where the other commands pass a title string.
            SingletonHolder478.ShowMessage(StringTable.GetString(20942), CType(DataTables.GetInt(0), MsgBoxStyle), Nothing)
            Return CType(DataTables.GetInt(1), Result)
        End If

        PlugInReset.Reset(SingletonHolder455.GetPlugIn())
        SingletonHolder529.Prepare(SingletonHolder455.GetPlugIn(), doc)
        SingletonHolder530.Refresh(SingletonHolder455.GetPlugIn())
        SingletonHolder533.Apply(SingletonHolder531.Resolve(doc), SingletonHolder532.Resolve(SingletonHolder455.GetPlugIn()))
        SingletonHolder534.Apply(SingletonHolder455.GetPlugIn(), DataTables.GetInt(0) <> 0)

        Dim currentLast As Last = SingletonHolder456.GetLast(SingletonHolder455.GetPlugIn())
        Dim answer As MsgBoxResult = SingletonHolder478.ShowMessage(StringTable.GetString(20745), CType(DataTables.GetInt(5), MsgBoxStyle), StringTable.GetString(20632))
        ' Only an answer equal to table entry 14 counts as confirmed; any other answer value takes
        ' the second branch.
        Dim confirmed As Boolean = CInt(answer) = DataTables.GetInt(14)

        If confirmed Then
            ' Each run writes exactly one of two table-derived Booleans to the Last, so the stored
            ' value reflects only the latest answer.
            ParameterWriter.Write(currentLast, DataTables.GetInt(0) <> 0)
        Else
            ParameterWriter.Write(currentLast, DataTables.GetInt(2) <> 0)
        End If

        Return CType(DataTables.GetInt(0), Result)
    End Function

End Class
End Namespace
