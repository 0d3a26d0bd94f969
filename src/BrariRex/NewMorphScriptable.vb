' Resets the plug-in's document settings to values from DataTables, then lets the user edit them
' in a command-line option prompt before saving a defaults name. RunCommand stops on the enabled
' and blocked checks. It applies state when PluginCheckAlt reports the plug-in is not running, and
' calls SingletonHolder529.Prepare with the document before touching the settings. The reset
' writes happen before the prompt is built, so the prompt opens on the table values rather than on
' earlier edits; the materialize-channel flag and the defaults name are not reset. Each option
' pick writes all the prompt's fields back to the same DocumentSettings object.
Imports Rhino
Imports Rhino.Commands
Imports Rhino.Collections

Namespace BrariRex
    ''' <summary>
    ''' The fixed Guid gives Rhino a stable identity for this command across loads.
    ''' </summary>
    <System.Runtime.InteropServices.Guid("74516b50-5c59-480a-b25e-c3c726d0c787")>
    <CommandStyle(Style.ScriptRunner)>
    Public Class NewMorphScriptable
        Inherits Command
        Public Sub New()
            ' Rhino only creates one instance of each command class defined in a
            ' plug-in, so it is safe to store a reference in a static property.
            _instance = Me
        End Sub

        ''' <summary>
        ''' Set by the constructor, so it is Nothing until Rhino has created the command.
        ''' </summary>
        Private Shared _instance As NewMorphScriptable
        Public Shared ReadOnly Property Instance() As NewMorphScriptable
            Get
                Return _instance
            End Get
        End Property

        Public Overrides ReadOnly Property EnglishName() As String
            Get
                Return StringTable.GetString(20030)
            End Get
        End Property

        ''' <summary>
        ''' Returns Failure when the plug-in is disabled or its settings are blocked, and Cancel
        ''' when the option prompt ends with a cancelled command result. It returns Success
        ''' otherwise.
        ''' </summary>
        Protected Overrides Function RunCommand(doc As Rhino.RhinoDoc, mode As Rhino.Commands.RunMode) As Rhino.Commands.Result

            If SingletonHolder471.IsEnabled(SingletonHolder455.GetPlugIn()) = False Then
                SingletonHolder472.Close(SingletonHolder455.GetPlugIn())
                Return Result.Failure
            End If

            ' Apply is called only when the plug-in is not already running, and always with these
            ' three fixed flags.
            If PluginCheckAlt.IsRunning(SingletonHolder455.GetPlugIn()) = False Then StateApplier.Apply(SingletonHolder455.GetPlugIn(), doc, True, True, False)

            SingletonHolder473.SetLastRunWasActivate(SingletonHolder455.GetPlugIn(), False)

            SingletonHolder475.SetState(SingletonHolder474.GetHost(SingletonHolder455.GetPlugIn().m_UserControl), True)

            ' Blocked settings stop the command before Prepare runs and before any defaults are
            ' written.
            If SingletonHolder477.IsBlocked(SingletonHolder476.GetDocumentSettings(SingletonHolder455.GetPlugIn())) Then
                MsgBox(StringTable.GetString(20082), MsgBoxStyle.OkOnly, StringTable.GetString(20055))
                Return Result.Failure
            End If

            ' Prepare receives the document and runs before any setting is read or written below.
            SingletonHolder529.Prepare(SingletonHolder455.GetPlugIn(), doc)

            Dim PP_CurrentPart As Last = SingletonHolder456.GetLast(SingletonHolder455.GetPlugIn())
            Dim PP_Insert As Insert = SingletonHolder457.GetInsert(SingletonHolder455.GetPlugIn())
            Dim PP_Bottom As Bottom = SingletonHolder535.GetBottom(SingletonHolder455.GetPlugIn())
            ' All reads and writes below go through this one DocumentSettings object.
            Dim PP_DocumentSettings As DocumentSettings = SingletonHolder476.GetDocumentSettings(SingletonHolder455.GetPlugIn())

            ' Every run that gets this far overwrites these fields with table values, discarding
            ' what was stored before. Fields that share a table index start out equal, such as
            ' high Z, low Z and heel width at integer entry 6. Overlap alone takes a double entry.
            HighZWriter.Write(PP_DocumentSettings, DataTables.GetInt(6))
            LowZWriter.Write(PP_DocumentSettings, DataTables.GetInt(6))
            OverlapWriter.Write(PP_DocumentSettings, DataTables.GetDouble(1))
            WidthWriter.Write(PP_DocumentSettings, DataTables.GetInt(7))
            HeightWriter.Write(PP_DocumentSettings, DataTables.GetInt(5))
            HeelWidthWriter.Write(PP_DocumentSettings, DataTables.GetInt(6))
            HeelHeightWriter.Write(PP_DocumentSettings, DataTables.GetInt(8))
            SmallToeWidthWriter.Write(PP_DocumentSettings, DataTables.GetInt(7))
            SmallToeHeightWriter.Write(PP_DocumentSettings, DataTables.GetInt(9))

            BigToeWidthWriter.Write(PP_DocumentSettings, DataTables.GetInt(10))
            BigToeHeightWriter.Write(PP_DocumentSettings, DataTables.GetInt(10))
            ThirdWidthWriter.Write(PP_DocumentSettings, DataTables.GetInt(8))
            ThirdHeightWriter.Write(PP_DocumentSettings, DataTables.GetInt(9))
            FourthWidthWriter.Write(PP_DocumentSettings, DataTables.GetInt(11))
            FourthHeightWriter.Write(PP_DocumentSettings, DataTables.GetInt(12))
            FifthWidthWriter.Write(PP_DocumentSettings, DataTables.GetInt(8))
            FifthHeightWriter.Write(PP_DocumentSettings, DataTables.GetInt(13))
            ' Orthotic resolution starts on and channel resolution starts off, which already
            ' satisfies the rule, applied after each pick, that at least one of them stays on.
            OrthoticResolutionWriter.Write(PP_DocumentSettings, True)
            ChannelResolutionWriter.Write(PP_DocumentSettings, False)

            ' The options are built once, before the loop, so each OptionInteger and OptionToggle
            ' keeps its own value across passes instead of being reread from the settings.
            Dim PP_DefaultOptions As New Rhino.Input.Custom.GetOption
            PP_DefaultOptions.SetCommandPrompt(StringTable.GetString(19896))
            PP_DefaultOptions.AcceptNothing(True)
            Dim PP_Freeze_High_Z As New Rhino.Input.Custom.OptionInteger(HighZReader.Read(PP_DocumentSettings))
            PP_DefaultOptions.AddOptionInteger(StringTable.GetString(19751), PP_Freeze_High_Z)
            Dim PP_Freeze_Low_Z As New Rhino.Input.Custom.OptionInteger(LowZReader.Read(PP_DocumentSettings))
            PP_DefaultOptions.AddOptionInteger(StringTable.GetString(19678), PP_Freeze_Low_Z)
            Dim PP_WidthOption As New Rhino.Input.Custom.OptionInteger(WidthReader.Read(PP_DocumentSettings))
            PP_DefaultOptions.AddOptionInteger(StringTable.GetString(19357), PP_WidthOption)
            Dim PP_HeightOption As New Rhino.Input.Custom.OptionInteger(HeightReader.Read(PP_DocumentSettings))
            PP_DefaultOptions.AddOptionInteger(StringTable.GetString(19431), PP_HeightOption)
            Dim PP_HeelWidthOption As New Rhino.Input.Custom.OptionInteger(HeelWidthReader.Read(PP_DocumentSettings))
            PP_DefaultOptions.AddOptionInteger(StringTable.GetString(20820), PP_HeelWidthOption)
            Dim PP_HeelHeightOption As New Rhino.Input.Custom.OptionInteger(HeelHeightReader.Read(PP_DocumentSettings))
            PP_DefaultOptions.AddOptionInteger(StringTable.GetString(20719), PP_HeelHeightOption)
            Dim PP_SmallToeWidthOption As New Rhino.Input.Custom.OptionInteger(SmallToeWidthReader.Read(PP_DocumentSettings))
            PP_DefaultOptions.AddOptionInteger(StringTable.GetString(20734), PP_SmallToeWidthOption)
            Dim PP_SmallToeHeightOption As New Rhino.Input.Custom.OptionInteger(SmallToeHeightReader.Read(PP_DocumentSettings))
            PP_DefaultOptions.AddOptionInteger(StringTable.GetString(20681), PP_SmallToeHeightOption)
            Dim PP_BigToeWidthOption As New Rhino.Input.Custom.OptionInteger(BigToeWidthReader.Read(PP_DocumentSettings))
            PP_DefaultOptions.AddOptionInteger(StringTable.GetString(20696), PP_BigToeWidthOption)
            Dim PP_BigToeHeightOption As New Rhino.Input.Custom.OptionInteger(BigToeHeightReader.Read(PP_DocumentSettings))
            PP_DefaultOptions.AddOptionInteger(StringTable.GetString(28619), PP_BigToeHeightOption)
            Dim PP_ThirdWidth As New Rhino.Input.Custom.OptionInteger(ThirdWidthReader.Read(PP_DocumentSettings))
            PP_DefaultOptions.AddOptionInteger(StringTable.GetString(28636), PP_ThirdWidth)
            Dim PP_ThirdHeight As New Rhino.Input.Custom.OptionInteger(ThirdHeightReader.Read(PP_DocumentSettings))
            PP_DefaultOptions.AddOptionInteger(StringTable.GetString(28423), PP_ThirdHeight)
            Dim PP_FourthWidth As New Rhino.Input.Custom.OptionInteger(FourthWidthReader.Read(PP_DocumentSettings))
            PP_DefaultOptions.AddOptionInteger(StringTable.GetString(28367), PP_FourthWidth)
            Dim PP_FourthHeight As New Rhino.Input.Custom.OptionInteger(FourthHeightReader.Read(PP_DocumentSettings))
            PP_DefaultOptions.AddOptionInteger(StringTable.GetString(28270), PP_FourthHeight)
            Dim PP_FifthWidth As New Rhino.Input.Custom.OptionInteger(FifthWidthReader.Read(PP_DocumentSettings))
            PP_DefaultOptions.AddOptionInteger(StringTable.GetString(28140), PP_FifthWidth)
            Dim PP_FifthHeight As New Rhino.Input.Custom.OptionInteger(FifthHeightReader.Read(PP_DocumentSettings))
            PP_DefaultOptions.AddOptionInteger(StringTable.GetString(27915), PP_FifthHeight)
            ' Overlap is stored as a Double but edited as an Integer. CInt rounds to the nearest
            ' whole number with ties to even, so a stored 2.5 shows as 2 and 3.5 as 4. Any pick
            ' then writes that whole number back.
            Dim PP_Last_Orthotic_Overlap As New Rhino.Input.Custom.OptionInteger(CInt(OverlapReader.Read(PP_DocumentSettings)))
            PP_DefaultOptions.AddOptionInteger(StringTable.GetString(27932), PP_Last_Orthotic_Overlap)
            Dim PP_OrthoticResolution As New Rhino.Input.Custom.OptionToggle(OrthoticResolutionReader.Read(PP_DocumentSettings), StringTable.GetString(25580), StringTable.GetString(25572))
            PP_DefaultOptions.AddOptionToggle(StringTable.GetString(25416), PP_OrthoticResolution)
            Dim PP_ChannelResolution As New Rhino.Input.Custom.OptionToggle(ChannelResolutionReader.Read(PP_DocumentSettings), StringTable.GetString(25580), StringTable.GetString(25572))
            PP_DefaultOptions.AddOptionToggle(StringTable.GetString(25414), PP_ChannelResolution)
            ' Materialize channel is not reset above, so this toggle opens on whatever the
            ' settings last held.
            Dim PP_MaterializeChannel As New Rhino.Input.Custom.OptionToggle(MaterializeChannelReader.Read(PP_DocumentSettings), StringTable.GetString(25580), StringTable.GetString(25572))
            PP_DefaultOptions.AddOptionToggle(StringTable.GetString(25303), PP_MaterializeChannel)

            Dim PP_Result As Rhino.Input.GetResult
            ' Each Option result writes all fields and goes round again. Any other result,
            ' including Enter with no input, ends the loop.
            Do
                PP_Result = PP_DefaultOptions.Get()
                ' A non-Success command result ends the loop at once. The check after the loop
                ' returns Cancel when that result was a cancel.
                If PP_DefaultOptions.CommandResult() <> Result.Success Then
                    Exit Do
                End If
                If PP_Result = Rhino.Input.GetResult.Option Then
                    HighZWriter.Write(PP_DocumentSettings, PP_Freeze_High_Z.CurrentValue)
                    LowZWriter.Write(PP_DocumentSettings, PP_Freeze_Low_Z.CurrentValue)
                    WidthWriter.Write(PP_DocumentSettings, PP_WidthOption.CurrentValue)
                    HeightWriter.Write(PP_DocumentSettings, PP_HeightOption.CurrentValue)
                    HeelWidthWriter.Write(PP_DocumentSettings, PP_HeelWidthOption.CurrentValue)
                    HeelHeightWriter.Write(PP_DocumentSettings, PP_HeelHeightOption.CurrentValue)
                    SmallToeWidthWriter.Write(PP_DocumentSettings, PP_SmallToeWidthOption.CurrentValue)
                    SmallToeHeightWriter.Write(PP_DocumentSettings, PP_SmallToeHeightOption.CurrentValue)
                    BigToeWidthWriter.Write(PP_DocumentSettings, PP_BigToeWidthOption.CurrentValue)
                    BigToeHeightWriter.Write(PP_DocumentSettings, PP_BigToeHeightOption.CurrentValue)
                    ThirdWidthWriter.Write(PP_DocumentSettings, PP_ThirdWidth.CurrentValue)
                    ThirdHeightWriter.Write(PP_DocumentSettings, PP_ThirdHeight.CurrentValue)
                    FourthWidthWriter.Write(PP_DocumentSettings, PP_FourthWidth.CurrentValue)
                    FourthHeightWriter.Write(PP_DocumentSettings, PP_FourthHeight.CurrentValue)
                    FifthWidthWriter.Write(PP_DocumentSettings, PP_FifthWidth.CurrentValue)
                    FifthHeightWriter.Write(PP_DocumentSettings, PP_FifthHeight.CurrentValue)
                    OverlapWriter.Write(PP_DocumentSettings, PP_Last_Orthotic_Overlap.CurrentValue)
                    OrthoticResolutionWriter.Write(PP_DocumentSettings, PP_OrthoticResolution.CurrentValue)
                    ChannelResolutionWriter.Write(PP_DocumentSettings, PP_ChannelResolution.CurrentValue)
                    ' Keeps at least one resolution on: if both are off, orthotic is forced back
                    ' on. The toggle object itself still holds off, so the next pick writes off
                    ' again before this line reapplies the rule.
                    If OrthoticResolutionReader.Read(PP_DocumentSettings) = False And ChannelResolutionReader.Read(PP_DocumentSettings) = False Then OrthoticResolutionWriter.Write(PP_DocumentSettings, True)
                    MaterializeChannelWriter.Write(PP_DocumentSettings, PP_MaterializeChannel.CurrentValue)
                Else
                    Exit Do
                End If
            Loop
            ' A cancel returns before the name prompt and before autorun is set. The defaults
            ' written above and any picks already made stay in the settings.
            If PP_DefaultOptions.CommandResult() = Result.Cancel Then Return Result.Cancel

            ' The stored name is passed in as the default. Whatever TextInput.Read leaves in the
            ' variable is written back.
            Dim PP_DefaultsName As String = DefaultsNameReader.Read(PP_DocumentSettings)
            TextInput.Read(StringTable.GetString(25101), False, PP_DefaultsName)
            DefaultsNameWriter.Write(PP_DocumentSettings, PP_DefaultsName)
            ' Runs on every path that reaches here. The command
            ' then returns Success.
            AutorunWriter.Write(True)

            ' Success is returned whatever name was entered, including one left unchanged.
            Return Result.Success
        End Function
    End Class
End Namespace
