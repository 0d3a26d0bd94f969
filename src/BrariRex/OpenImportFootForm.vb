' Rhino command that runs a chain of checks and resets against the plug-in from
' SingletonHolder455.GetPlugIn() and the active document, then opens a form built by
' FootFormFactory. Each failing check shows a message through SingletonHolder478.tbi and returns
' Result.Failure before any later step runs. A mismatch in units or tolerance only shows a message
' and lets the command go on. Plug-in state is reset and reloaded from the document before the
' tolerance check, so a command that fails there has already changed that state.
Imports Rhino
Imports Rhino.Commands

Namespace BrariRex
    <System.Runtime.InteropServices.Guid("f32f8190-3fae-4993-afbe-f397898ed935")>
    <CommandStyle(Style.ScriptRunner)>
    Public Class OpenImportFootForm
        Inherits Rhino.Commands.Command

        ''' <summary>
        ''' Holds the most recently constructed instance, and Instance returns Nothing until the
        ''' constructor has run at least once.
        ''' </summary>
        Private Shared _instance As OpenImportFootForm

        Public Sub New()
            _instance = Me
        End Sub

        Public Shared ReadOnly Property Instance() As OpenImportFootForm
            Get
                Return _instance
            End Get
        End Property

        Public Overrides ReadOnly Property EnglishName As String
            Get
                Return StringTable.sus(20332)
            End Get
        End Property

        Protected Overrides Function RunCommand(doc As RhinoDoc, mode As RunMode) As Result

            ' When tau rejects the plug-in, taw is called on it before the command fails, and
            ' nothing further in this method runs.
            If Not SingletonHolder471.tau(SingletonHolder455.GetPlugIn()) Then
                SingletonHolder472.taw(SingletonHolder455.GetPlugIn())
                Return Result.Failure
            End If

            SingletonHolder473.tay(SingletonHolder455.GetPlugIn(), False)
            SingletonHolder475.tbc(SingletonHolder474.tba(SingletonHolder455.GetPlugIn().m_UserControl), DataTables.GetInt(2) <> 0)

            ' GetDocumentSettings is checked for Nothing before tbg is called on its result, so
            ' with no settings this step is skipped rather than failing.
            If SingletonHolder476.GetDocumentSettings(SingletonHolder455.GetPlugIn()) IsNot Nothing Then
                If SingletonHolder477.tbg(SingletonHolder476.GetDocumentSettings(SingletonHolder455.GetPlugIn())) Then
                    SingletonHolder478.tbi(StringTable.sus(20165), MsgBoxStyle.OkOnly, StringTable.sus(17407))
                    Return Result.Failure
                End If
            End If

            Dim units As UnitSystem = UnitReader.Read(doc)
            ' A comparison counts as a difference when tis returns nonzero. Units from UnitReader
            ' and from UnitSource are both compared with the same stored string, and the flags are
            ' joined with Or, so every comparison is evaluated.
            Dim modelUnitsDiffer As Boolean = SingletonHolder574.tis(units.ToString(), StringTable.sus(17237), False) <> 0
            units = UnitSource.Read(doc)
            Dim unitsDiffer As Boolean = modelUnitsDiffer Or SingletonHolder574.tis(units.ToString(), StringTable.sus(17237), False) <> 0
            Dim tolerance As Double = ToleranceProvider2.GetTolerance(doc)
            Dim settingsDiffer As Boolean = unitsDiffer Or SingletonHolder574.tis(TextFormatter.tvv(tolerance), StringTable.sus(16552), False) <> 0

            ' Only a notice: the command continues whether or not the settings differ.
            If settingsDiffer Then
                SingletonHolder478.tbi(StringTable.sus(16419), MsgBoxStyle.OkOnly, StringTable.sus(17407))
            End If

            ' These calls run in this order and change plug-in state before tolerances are
            ' checked.
            PlugInReset.Reset(SingletonHolder455.GetPlugIn())
            SingletonHolder529.tfg(SingletonHolder455.GetPlugIn(), doc)
            SingletonHolder530.tfi(SingletonHolder455.GetPlugIn())
            SingletonHolder533.tfo(SingletonHolder531.tfk(doc), SingletonHolder532.tfm(SingletonHolder455.GetPlugIn()))
            SingletonHolder534.tfq(SingletonHolder455.GetPlugIn(), False)
            CacheClearer.Clear()
            ObjectMarker.Mark(SingletonHolder476.GetDocumentSettings(SingletonHolder455.GetPlugIn()), DataTables.GetInt(2) <> 0)

            ' And Not evaluates both twb and twd, and the command fails only when twb is True and
            ' twd is False.
            Dim tolerancesInvalid As Boolean = DocumentTolerancesChecker.twb(doc) And Not DocumentCheck.twd(doc)

            If tolerancesInvalid Then
                SingletonHolder478.tbi(StringTable.sus(23001), MsgBoxStyle.OkOnly, StringTable.sus(17407))
                Return Result.Failure
            End If

            ' This block runs only when tis returns 0 for tiq's string against
            ' StringTable.sus(22793), and the prompt appears only if tiu also holds.
            If SingletonHolder574.tis(SingletonHolder573.tiq(SingletonHolder455.GetPlugIn()), StringTable.sus(22793), False) = 0 Then
                If ObjectTypeChecks.tiu(SingletonHolder456.GetActiveLast(SingletonHolder455.GetPlugIn())) Then
                    Dim answer As MsgBoxResult = SingletonHolder478.tbi(StringTable.sus(22848), CType(DataTables.GetInt(5), MsgBoxStyle), StringTable.sus(17407))
                    ' A reply equal to DataTables.GetInt(14) ends the command here, and any other
                    ' reply goes on to pass False to twf and twj.
                    If CInt(answer) = DataTables.GetInt(14) Then
                        Return Result.Failure
                    End If

                    ViewSetter.twf(SingletonHolder456.GetActiveLast(SingletonHolder455.GetPlugIn()), False)
                    EnabledSetter.twj(PanelReader.twh(SingletonHolder455.GetPlugIn().m_UserControl), False)
                End If
            End If

            ' When twl is False, the view is updated without asking. Otherwise it is updated only
            ' if the reply equals DataTables.GetInt(14), the same value that aborts the earlier
            ' prompt.
            If Not FlagCheck.twl(SingletonHolder476.GetDocumentSettings(SingletonHolder455.GetPlugIn())) Then
                ViewUpdater2.twp(SingletonHolder455.GetPlugIn(), ViewSource.GetFoot())
            Else
                Dim reply As MsgBoxResult = SingletonHolder478.tbi(StringTable.sus(22553), CType(DataTables.GetInt(5), MsgBoxStyle), StringTable.sus(17407))
                Dim confirmed As Boolean = CInt(reply) = DataTables.GetInt(14)
                If confirmed Then
                    ViewUpdater2.twp(SingletonHolder455.GetPlugIn(), ViewSource.GetFoot())
                End If
            End If

            ' The form is created and run whatever the answer to the prompt above, and the command
            ' then reports Result.Success.
            Dim importForm = FootFormFactory.twr()
            FormRunner.Run(importForm, ColorSource.twt())

            Return Result.Success
        End Function

    End Class
End Namespace
