' Fills a MaterialThicknesses dialog with values from the plug-in's current model and shows it.
' RunCommand first shows a message and stops, returning a table-derived Result, when the license
' check fails or the document settings are empty. Otherwise it runs a fixed reset, prepare,
' refresh and apply sequence on the plug-in, and only then reads the current Last, Bottom and
' Insert. Twenty dialog boxes are filled one by one, mostly from Bottom, before the dialog is
' shown; nothing is read back from it here.
Imports Rhino
Imports Rhino.Commands

Namespace BrariRex
Public Class AdjustMaterialThicknesses
    Inherits Command

    ''' <summary>
    ''' Set by the constructor, so Instance returns whichever object was built last, or Nothing
    ''' before any construction.
    ''' </summary>
    Private Shared _instance As AdjustMaterialThicknesses

    Public Sub New()
        _instance = Me
    End Sub

    Public Shared ReadOnly Property Instance As AdjustMaterialThicknesses
        Get
            Return _instance
        End Get
    End Property

    Public Overrides ReadOnly Property EnglishName As String
        Get
            Return StringTable.GetString(20771)
        End Get
    End Property

    Protected Overrides Function RunCommand(doc As RhinoDoc, mode As RunMode) As Result

        ' The license result becomes 1 or 0 and is compared with a table integer. On a match the
        ' license message is shown and the command ends with the Result cast from another table
        ' entry.
        Dim notLicensed As Boolean = If(SingletonHolder471.IsLicensed(SingletonHolder455.GetPlugIn()), 1, 0) = DataTables.GetInt(0)
        If notLicensed Then
            SingletonHolder472.ShowLicenseMessage(SingletonHolder455.GetPlugIn())
            Return CType(DataTables.GetInt(1), Result)
        End If

        ' These two UI updates run before the settings check, so they take effect even when the
        ' command then stops on empty settings.
        SingletonHolder473.SetPanelState(SingletonHolder455.GetPlugIn(), DataTables.GetInt(0) <> 0)
        SingletonHolder475.SetChecked(SingletonHolder474.GetButton(SingletonHolder455.GetPlugIn().m_UserControl), DataTables.GetInt(2) <> 0)

        If SingletonHolder477.IsEmpty(SingletonHolder476.GetDocumentSettings(SingletonHolder455.GetPlugIn())) Then
            SingletonHolder478.ShowMessage(StringTable.GetString(20557), CType(DataTables.GetInt(0), MsgBoxStyle), StringTable.GetString(28558))
            Return CType(DataTables.GetInt(1), Result)
        End If

        ' Order matters for the reads below: Last, Bottom and Insert are fetched only after this
        ' reset, prepare, refresh and apply sequence has run against the plug-in and the document.
        PlugInReset.Reset(SingletonHolder455.GetPlugIn())
        SingletonHolder529.Prepare(SingletonHolder455.GetPlugIn(), doc)
        SingletonHolder530.Refresh(SingletonHolder455.GetPlugIn())
        SingletonHolder533.Apply(SingletonHolder531.Resolve(doc), SingletonHolder532.Resolve(SingletonHolder455.GetPlugIn()))
        SingletonHolder534.Apply(SingletonHolder455.GetPlugIn(), DataTables.GetInt(0) <> 0)

        Dim currentLast As Last = SingletonHolder456.GetLast(SingletonHolder455.GetPlugIn())
        Dim currentBottom As Bottom = SingletonHolder535.GetBottom(SingletonHolder455.GetPlugIn())
        Dim currentInsert As Insert = SingletonHolder457.GetInsert(SingletonHolder455.GetPlugIn())
        Dim thicknessDialog As MaterialThicknesses = MaterialThicknessesFactory.Create()

        ' Boxes 1 to 12 take Bottom values through TextFormatter without rounding. Each box pairs
        ' with the value reader of the same number, except box 4.
        ChartBinder.SetText(MaterialBoxReader01.Read(thicknessDialog), TextFormatter.Format(MaterialValueReader01.Read(currentBottom)))
        ChartBinder.SetText(MaterialBoxReader02.Read(thicknessDialog), TextFormatter.Format(MaterialValueReader02.Read(currentBottom)))
        ChartBinder.SetText(MaterialBoxReader03.Read(thicknessDialog), TextFormatter.Format(MaterialValueReader03.Read(currentBottom)))
        ' Box 4 is the exception: its value is SignFlipper.Flip applied to the whole Bottom rather
        ' than a numbered value reader.
        ChartBinder.SetText(MaterialBoxReader04.Read(thicknessDialog), TextFormatter.Format(SignFlipper.Flip(currentBottom)))
        ChartBinder.SetText(MaterialBoxReader05.Read(thicknessDialog), TextFormatter.Format(MaterialValueReader05.Read(currentBottom)))
        ChartBinder.SetText(MaterialBoxReader06.Read(thicknessDialog), TextFormatter.Format(MaterialValueReader06.Read(currentBottom)))
        ChartBinder.SetText(MaterialBoxReader07.Read(thicknessDialog), TextFormatter.Format(MaterialValueReader07.Read(currentBottom)))
        ChartBinder.SetText(MaterialBoxReader08.Read(thicknessDialog), TextFormatter.Format(MaterialValueReader08.Read(currentBottom)))
        ChartBinder.SetText(MaterialBoxReader09.Read(thicknessDialog), TextFormatter.Format(MaterialValueReader09.Read(currentBottom)))
        ChartBinder.SetText(MaterialBoxReader10.Read(thicknessDialog), TextFormatter.Format(MaterialValueReader10.Read(currentBottom)))
        ChartBinder.SetText(MaterialBoxReader11.Read(thicknessDialog), TextFormatter.Format(MaterialValueReader11.Read(currentBottom)))
        ChartBinder.SetText(MaterialBoxReader12.Read(thicknessDialog), TextFormatter.Format(MaterialValueReader12.Read(currentBottom)))
        ' Boxes 13 to 20 are first rounded, all to the same digit count taken from the table, and
        ' then go through NumberFormatter instead of TextFormatter.
        ChartBinder.SetText(MaterialBoxReader13.Read(thicknessDialog), NumberFormatter.Format(SingletonHolder464.Round(MaterialValueReader13.Read(currentBottom), DataTables.GetInt(2))))
        ChartBinder.SetText(MaterialBoxReader14.Read(thicknessDialog), NumberFormatter.Format(SingletonHolder464.Round(MaterialValueReader14.Read(currentBottom), DataTables.GetInt(2))))
        ChartBinder.SetText(MaterialBoxReader15.Read(thicknessDialog), NumberFormatter.Format(SingletonHolder464.Round(MaterialValueReader15.Read(currentBottom), DataTables.GetInt(2))))
        ChartBinder.SetText(MaterialBoxReader16.Read(thicknessDialog), NumberFormatter.Format(SingletonHolder464.Round(MaterialValueReader16.Read(currentBottom), DataTables.GetInt(2))))
        ChartBinder.SetText(MaterialBoxReader17.Read(thicknessDialog), NumberFormatter.Format(SingletonHolder464.Round(MaterialValueReader17.Read(currentBottom), DataTables.GetInt(2))))
        ChartBinder.SetText(MaterialBoxReader18.Read(thicknessDialog), NumberFormatter.Format(SingletonHolder464.Round(MaterialValueReader18.Read(currentBottom), DataTables.GetInt(2))))
        ' Only the last two boxes use other sources: box 19 reads the Insert and box 20 reads the
        ' Last.
        ChartBinder.SetText(MaterialBoxReader19.Read(thicknessDialog), NumberFormatter.Format(SingletonHolder464.Round(MaterialValueReader19.Read(currentInsert), DataTables.GetInt(2))))
        ChartBinder.SetText(MaterialBoxReader20.Read(thicknessDialog), NumberFormatter.Format(SingletonHolder464.Round(MaterialValueReader20.Read(currentLast), DataTables.GetInt(2))))

        ' The dialog is shown with a color from ColorSource, and the returned Result does not
        ' depend on anything done in it.
        DialogHost.Show(thicknessDialog, ColorSource.GetColor())
        Return CType(DataTables.GetInt(0), Result)
    End Function

End Class
End Namespace
