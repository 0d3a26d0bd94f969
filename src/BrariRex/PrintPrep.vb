' Runs a print-preparation step for the plug-in. It first checks readiness, then either warns and
' stops or writes a fixed set of table values into three objects taken from the shared
' SingletonHolder455 instance: frontlast, altinsert and bottom. It then reads those objects back
' into the fields of a freshly created form and shows it. The whole flow lives in RunCommand: the
' setters must run before the form is built, because every field is filled from the getters
' afterwards, so reordering the blocks changes what the form shows.
Imports Rhino
Imports Rhino.Commands

Namespace BrariRex
''' <summary>
''' Rhino identifies a command by this GUID, so changing it makes Rhino register the command as a
''' different one.
''' </summary>
<System.Runtime.InteropServices.Guid("74516b50-5c59-480a-b25e-c3c726d0c620")> _
<CommandStyle(Style.ScriptRunner)> _
Public Class PrintPrep
    Inherits Command
    ''' <summary>
    ''' Rhino builds the command object when the plug-in loads, and each construction overwrites the
    ''' shared _instance, so Instance always refers to the most recently created PrintPrep.
    ''' </summary>
    Public Sub New()
        _instance = Me
    End Sub

    ''' <summary>
    ''' Backing field for Instance; it stays Nothing until the constructor has run once.
    ''' </summary>
    Private Shared _instance As PrintPrep

    ''' <summary>
    ''' Shared accessor for the registered command object; callers get Nothing if no PrintPrep has
    ''' been constructed yet.
    ''' </summary>
    Public Shared ReadOnly Property Instance As PrintPrep
        Get
            Return _instance
        End Get
    End Property

    ''' <summary>
    ''' The command name Rhino registers comes from StringTable entry 7371, so renaming the command
    ''' means changing that table entry, not this class.
    ''' </summary>
    Public Overrides ReadOnly Property EnglishName As String
        Get
            Return StringTable.GetString(7371)
        End Get
    End Property

    ''' <summary>
    ''' Gets its result through a fixed sequence: readiness check, optional state apply, panel
    ''' reset, validity check, hard-coded writes into the three working objects, then binding every
    ''' value into the form before running it. Result.Cancel is returned on either early stop, and
    ''' Result.Success only after FormRunner.Run has returned.
    ''' </summary>
    Protected Overrides Function RunCommand(doc As RhinoDoc, mode As RunMode) As Result
        ' Only the final Return reads this variable, so its value is whatever it holds when
        ' control reaches the end without taking the success path.
        Dim commandResult As Result
        ' If SingletonHolder471 reports the same table value that the other checks compare
        ' against, SingletonHolder472 shows its not-ready notice and the command stops before
        ' touching any state.
        If SingletonHolder471.IsReady(SingletonHolder455.GetInstance()) = IntTable.GetInt(0) Then
            SingletonHolder472.ShowNotReady(SingletonHolder455.GetInstance())
            Return Result.Cancel
        End If
        ' StateApplier runs only when PluginCheckAlt returns that same compared value, and it
        ' receives the document plus three table integers, so the state it applies is in place
        ' before the flag and panel changes below.
        If PluginCheckAlt.IsLoaded(SingletonHolder455.GetInstance()) = IntTable.GetInt(0) Then
            StateApplier.Apply(SingletonHolder455.GetInstance(), doc, IntTable.GetInt(2), IntTable.GetInt(2), IntTable.GetInt(0))
        End If
        ' The flag is reset before any work begins, and the panel of m_UserControl is switched
        ' through SetEnabled with table entry 2, so both happen even when the next check ends in a
        ' message.
        SingletonHolder473.SetFlag(SingletonHolder455.GetInstance(), IntTable.GetInt(0))
        SingletonHolder475.SetEnabled(SingletonHolder474.GetPanel(SingletonHolder455.GetInstance().m_UserControl), IntTable.GetInt(2))
        ' VB's And does not short-circuit, so both GetLast and GetMode are called every time, even
        ' when the first test already decides the outcome; the critical message is shown only when
        ' both tests return the compared value.
        If ObjectTypeChecks.IsValid(SingletonHolder456.GetLast(SingletonHolder455.GetInstance())) = IntTable.GetInt(0) And SingletonHolder574.Compare(SingletonHolder573.GetMode(SingletonHolder455.GetInstance()), StringTable.GetString(7215), IntTable.GetInt(0)) = IntTable.GetInt(0) Then
            SingletonHolder478.ShowMessage(StringTable.GetString(7179), Microsoft.VisualBasic.MsgBoxStyle.Critical, StringTable.GetString(7122))
        Else
            ' A second guard on the item list from SingletonHolder476: if SingletonHolder477.Check
            ' is True, the user sees a critical message and the command cancels with nothing
            ' written.
            If SingletonHolder477.Check(SingletonHolder476.GetItems(SingletonHolder455.GetInstance())) Then
                SingletonHolder478.ShowMessage(StringTable.GetString(6970), Microsoft.VisualBasic.MsgBoxStyle.Critical, StringTable.GetString(7122))
                Return Result.Cancel
            End If

            ' The three objects are fetched once and reused; every setter below writes through
            ' these references, and the getters further down read from the same references.
            Dim frontlast = SingletonHolder456.GetLast(SingletonHolder455.GetInstance())
            Dim altinsert = SingletonHolder457.GetInsert(SingletonHolder455.GetInstance())
            Dim bottom = SingletonHolder535.GetBottom(SingletonHolder455.GetInstance())

            'Last
            LastSetter01.SetValue(frontlast, IntTable.GetDouble(138))
            ' The Last setters are applied in this exact order, and some of them are called twice,
            ' so the later call is the one in force when the getters run below.
            LastSetter02.SetValue(frontlast, IntTable.GetDouble(139))
            LastSetter03.SetValue(frontlast, IntTable.GetDouble(140))
            LastSetter04.SetValue(frontlast, IntTable.GetDouble(81))
            LastSetter05.SetValue(frontlast, IntTable.GetDouble(58))
            LastSetter06.SetValue(frontlast, IntTable.GetDouble(23))
            LastSetter07.SetValue(frontlast, IntTable.GetDouble(23))
            ' LastSetter03 and LastSetter01 are written again here, after their first values;
            ' these later writes are what FormField03 and FormField01 show.
            LastSetter03.SetValue(frontlast, IntTable.GetDouble(141))
            LastSetter01.SetValue(frontlast, IntTable.GetDouble(141))
            ' LastSetter05 and LastSetter06 are likewise given a second value here, replacing the
            ' ones written a few lines above.
            LastSetter05.SetValue(frontlast, IntTable.GetDouble(13))
            LastSetter06.SetValue(frontlast, IntTable.GetDouble(13))
            LastSetter08.SetValue(frontlast, IntTable.GetDouble(142))
            LastSetter09.SetValue(frontlast, IntTable.GetDouble(143))
            LastSetter10.SetValue(frontlast, IntTable.GetDouble(59))
            LastSetter11.SetValue(frontlast, IntTable.GetDouble(13))
            LastSetter12.SetValue(frontlast, IntTable.GetDouble(144))
            LastSetter13.SetValue(frontlast, IntTable.GetDouble(53))
            LastSetter14.SetValue(frontlast, IntTable.GetDouble(145))
            LastSetter15.SetValue(frontlast, IntTable.GetDouble(46))
            LastSetter16.SetValue(frontlast, IntTable.GetDouble(146))
            LastSetter17.SetValue(frontlast, IntTable.GetDouble(59))
            LastSetter18.SetValue(frontlast, IntTable.GetDouble(24))
            LastSetter19.SetValue(frontlast, IntTable.GetDouble(2))
            LastSetter20.SetValue(frontlast, IntTable.GetDouble(147))
            LastSetter21.SetValue(frontlast, IntTable.GetDouble(5))
            LastSetter22.SetValue(frontlast, IntTable.GetDouble(113))
            LastSetter23.SetValue(frontlast, IntTable.GetDouble(24))
            LastSetter24.SetValue(frontlast, IntTable.GetDouble(148))
            LastSetter25.SetValue(frontlast, IntTable.GetDouble(8))
            LastSetter26.SetValue(frontlast, IntTable.GetDouble(36))
            ' LastSetter26 is first given table entry 36 and then replaced with entry 58 only when
            ' IsSurfaceRepresentable.Evaluate(frontlast) is True, so its final value depends on
            ' the state already written into frontlast.
            If IsSurfaceRepresentable.Evaluate(frontlast) Then
                LastSetter26.SetValue(frontlast, IntTable.GetDouble(58))
            End If
            LastSetter27.SetValue(frontlast, IntTable.GetDouble(36))
            LastSetter28.SetValue(frontlast, IntTable.GetDouble(7))
            LastSetter29.SetValue(frontlast, IntTable.GetDouble(53))
            LastSetter30.SetValue(frontlast, IntTable.GetDouble(28))
            LastSetter31.SetValue(frontlast, IntTable.GetDouble(53))
            LastSetter32.SetValue(frontlast, IntTable.GetDouble(1))
            LastSetter33.SetValue(frontlast, IntTable.GetDouble(149))
            LastSetter34.SetValue(frontlast, IntTable.GetDouble(73))
            LastSetter35.SetValue(frontlast, IntTable.GetDouble(150))
            LastSetter36.SetValue(frontlast, IntTable.GetDouble(24))
            LastSetter37.SetValue(frontlast, IntTable.GetDouble(24))
            LastSetter38.SetValue(frontlast, IntTable.GetDouble(28))
            LastSetter39.SetValue(frontlast, IntTable.GetDouble(84))
            LastSetter40.SetValue(frontlast, IntTable.GetDouble(151))
            LastSetter41.SetValue(frontlast, IntTable.GetDouble(152))
            LastSetter42.SetValue(frontlast, IntTable.GetDouble(23))
            LastSetter43.SetValue(frontlast, IntTable.GetDouble(54))
            LastSetter44.SetValue(frontlast, IntTable.GetDouble(111))
            LastSetter45.SetValue(frontlast, IntTable.GetDouble(57))
            LastSetter46.SetValue(frontlast, IntTable.GetDouble(21))
            LastSetter47.SetValue(frontlast, IntTable.GetDouble(84))
            LastSetter48.SetValue(frontlast, IntTable.GetDouble(2))
            LastSetter49.SetValue(frontlast, IntTable.GetDouble(13))
            LastSetter50.SetValue(frontlast, IntTable.GetDouble(53))
            LastSetter51.SetValue(frontlast, IntTable.GetDouble(153))
            LastSetter52.SetValue(frontlast, IntTable.GetDouble(154))
            LastSetter53.SetValue(frontlast, IntTable.GetDouble(155))
            LastSetter54.SetValue(frontlast, IntTable.GetDouble(105))
            LastSetter55.SetValue(frontlast, IntTable.GetDouble(156))
            LastSetter56.SetValue(frontlast, IntTable.GetDouble(157))
            LastSetter57.SetValue(frontlast, IntTable.GetDouble(154))
            LastSetter58.SetValue(frontlast, IntTable.GetDouble(28))
            LastSetter59.SetValue(frontlast, IntTable.GetDouble(53))

            'Insert
            InsertSetter01.SetValue(altinsert, IntTable.GetDouble(24))
            ' The insert object takes a mix of value kinds: doubles, strings from StringTable
            ' entries 6943 and 6931, and a table integer, each through its own setter.
            InsertSetter02.SetValue(altinsert, StringTable.GetString(6943))
            InsertSetter03.SetValue(altinsert, IntTable.GetDouble(21))
            InsertSetter04.SetValue(altinsert, IntTable.GetInt(2))
            InsertSetter05.SetValue(altinsert, IntTable.GetDouble(7))
            InsertSetter06.SetValue(altinsert, IntTable.GetDouble(158))
            InsertSetter07.SetValue(altinsert, IntTable.GetDouble(58))
            ' StringTable entry 6931 is the same string that InsertGetter09 is compared against
            ' later when deciding which of FormField65 to FormField67 gets checked.
            InsertSetter08.SetValue(altinsert, StringTable.GetString(6931))
            InsertSetter09.SetValue(altinsert, IntTable.GetDouble(28))
            InsertSetter10.SetValue(altinsert, IntTable.GetDouble(13))
            InsertSetter11.SetValue(altinsert, IntTable.GetDouble(24))
            InsertSetter12.SetValue(altinsert, IntTable.GetDouble(1))

            'Bottom
            BottomSetter01.SetValue(bottom, IntTable.GetDouble(1))
            BottomSetter02.SetValue(bottom, IntTable.GetDouble(21))
            BottomSetter03.SetValue(bottom, IntTable.GetDouble(5))

            ' A new form is created on every run, so the field bindings below never carry values
            ' over from an earlier run.
            Dim pF = PrintPrepFormFactory.Create()

            TextSetter.SetText(HeaderControlAccessor.GetControl(pF), StringTable.GetString(6932))
            Dim position As Integer
            ' The position is searched in the header content right after its text is set and
            ' before its items are cleared, and that same index is then used to insert the new
            ' item.
            position = StringSearch.FindIndex(ContentAccessor.GetContent(HeaderControlAccessor.GetControl(pF)), StringTable.GetString(10806))
            ItemsClearer.Clear(ItemsAccessor.GetItems(HeaderControlAccessor.GetControl(pF)))
            ' The header items are cleared and then given one item from StringTable entry 10775,
            ' inserted at the position found above with the count from table integer 5.
            ItemsInserter.Insert(ItemsAccessor.GetItems(HeaderControlAccessor.GetControl(pF)), position, IntTable.GetInt(5), StringTable.GetString(10775))

            ' Each Last value is formatted by NumberFormatter and bound to its matching FormField,
            ' so field N shows the value read back from frontlast, not the constant written above.
            ChartBinder.Bind(FormField01.GetField(pF), NumberFormatter.Format(LastGetter01.GetValue(frontlast)))
            ChartBinder.Bind(FormField02.GetField(pF), NumberFormatter.Format(LastGetter02.GetValue(frontlast)))
            ChartBinder.Bind(FormField03.GetField(pF), NumberFormatter.Format(LastGetter03.GetValue(frontlast)))
            ChartBinder.Bind(FormField04.GetField(pF), NumberFormatter.Format(LastGetter04.GetValue(frontlast)))
            ChartBinder.Bind(FormField05.GetField(pF), NumberFormatter.Format(LastGetter05.GetValue(frontlast)))
            ChartBinder.Bind(FormField06.GetField(pF), NumberFormatter.Format(LastGetter06.GetValue(frontlast)))
            ChartBinder.Bind(FormField07.GetField(pF), NumberFormatter.Format(LastGetter07.GetValue(frontlast)))
            ChartBinder.Bind(FormField08.GetField(pF), NumberFormatter.Format(LastGetter08.GetValue(frontlast)))
            ChartBinder.Bind(FormField09.GetField(pF), NumberFormatter.Format(LastGetter09.GetValue(frontlast)))
            ChartBinder.Bind(FormField10.GetField(pF), NumberFormatter.Format(LastGetter10.GetValue(frontlast)))
            ChartBinder.Bind(FormField11.GetField(pF), NumberFormatter.Format(LastGetter11.GetValue(frontlast)))
            ChartBinder.Bind(FormField12.GetField(pF), NumberFormatter.Format(LastGetter12.GetValue(frontlast)))
            ChartBinder.Bind(FormField13.GetField(pF), NumberFormatter.Format(LastGetter13.GetValue(frontlast)))
            ' FormField14 shows a scaled value rather than the raw one: the getter result is
            ' multiplied by table double 32 and divided by table double 31, so a raw value v
            ' appears as v × entry32 ÷ entry31.
            ChartBinder.Bind(FormField14.GetField(pF), NumberFormatter.Format(LastGetter14.GetValue(frontlast) * IntTable.GetDouble(32) / IntTable.GetDouble(31)))
            ChartBinder.Bind(FormField15.GetField(pF), NumberFormatter.Format(LastGetter15.GetValue(frontlast)))
            ChartBinder.Bind(FormField16.GetField(pF), NumberFormatter.Format(LastGetter16.GetValue(frontlast)))
            ChartBinder.Bind(FormField17.GetField(pF), NumberFormatter.Format(LastGetter17.GetValue(frontlast)))
            ChartBinder.Bind(FormField18.GetField(pF), NumberFormatter.Format(LastGetter18.GetValue(frontlast)))
            ChartBinder.Bind(FormField19.GetField(pF), NumberFormatter.Format(LastGetter19.GetValue(frontlast)))
            ChartBinder.Bind(FormField20.GetField(pF), NumberFormatter.Format(LastGetter20.GetValue(frontlast)))
            ChartBinder.Bind(FormField21.GetField(pF), NumberFormatter.Format(LastGetter21.GetValue(frontlast)))
            ChartBinder.Bind(FormField22.GetField(pF), NumberFormatter.Format(LastGetter22.GetValue(frontlast)))
            ChartBinder.Bind(FormField23.GetField(pF), NumberFormatter.Format(LastGetter23.GetValue(frontlast)))
            ChartBinder.Bind(FormField24.GetField(pF), NumberFormatter.Format(LastGetter24.GetValue(frontlast)))
            ChartBinder.Bind(FormField25.GetField(pF), NumberFormatter.Format(LastGetter25.GetValue(frontlast)))
            ChartBinder.Bind(FormField26.GetField(pF), NumberFormatter.Format(LastGetter26.GetValue(frontlast)))
            ChartBinder.Bind(FormField27.GetField(pF), NumberFormatter.Format(LastGetter27.GetValue(frontlast)))
            ChartBinder.Bind(FormField28.GetField(pF), NumberFormatter.Format(LastGetter28.GetValue(frontlast)))
            ChartBinder.Bind(FormField29.GetField(pF), NumberFormatter.Format(LastGetter29.GetValue(frontlast)))
            ChartBinder.Bind(FormField30.GetField(pF), NumberFormatter.Format(LastGetter30.GetValue(frontlast)))
            ChartBinder.Bind(FormField31.GetField(pF), NumberFormatter.Format(LastGetter31.GetValue(frontlast)))
            ChartBinder.Bind(FormField32.GetField(pF), NumberFormatter.Format(LastGetter32.GetValue(frontlast)))
            ChartBinder.Bind(FormField33.GetField(pF), NumberFormatter.Format(LastGetter33.GetValue(frontlast)))
            ChartBinder.Bind(FormField34.GetField(pF), NumberFormatter.Format(LastGetter34.GetValue(frontlast)))
            ChartBinder.Bind(FormField35.GetField(pF), NumberFormatter.Format(LastGetter35.GetValue(frontlast)))
            ChartBinder.Bind(FormField36.GetField(pF), NumberFormatter.Format(LastGetter36.GetValue(frontlast)))
            ChartBinder.Bind(FormField37.GetField(pF), NumberFormatter.Format(LastGetter37.GetValue(frontlast)))
            ChartBinder.Bind(FormField38.GetField(pF), NumberFormatter.Format(LastGetter38.GetValue(frontlast)))
            ChartBinder.Bind(FormField39.GetField(pF), NumberFormatter.Format(LastGetter39.GetValue(frontlast)))
            ' FormField40, FormField41 and FormField48 use the same scaling as FormField14, then
            ' SingletonHolder464.Round with table integer 2 as the second argument, before
            ' formatting.
            ChartBinder.Bind(FormField40.GetField(pF), NumberFormatter.Format(SingletonHolder464.Round(LastGetter40.GetValue(frontlast) * IntTable.GetDouble(32) / IntTable.GetDouble(31), IntTable.GetInt(2))))
            ChartBinder.Bind(FormField41.GetField(pF), NumberFormatter.Format(SingletonHolder464.Round(LastGetter41.GetValue(frontlast) * IntTable.GetDouble(32) / IntTable.GetDouble(31), IntTable.GetInt(2))))
            ChartBinder.Bind(FormField42.GetField(pF), NumberFormatter.Format(LastGetter42.GetValue(frontlast)))
            ChartBinder.Bind(FormField43.GetField(pF), NumberFormatter.Format(LastGetter43.GetValue(frontlast)))
            ChartBinder.Bind(FormField44.GetField(pF), NumberFormatter.Format(LastGetter44.GetValue(frontlast)))
            ChartBinder.Bind(FormField45.GetField(pF), NumberFormatter.Format(LastGetter45.GetValue(frontlast)))
            ChartBinder.Bind(FormField46.GetField(pF), NumberFormatter.Format(LastGetter46.GetValue(frontlast)))
            ChartBinder.Bind(FormField47.GetField(pF), NumberFormatter.Format(LastGetter47.GetValue(frontlast)))
            ChartBinder.Bind(FormField48.GetField(pF), NumberFormatter.Format(SingletonHolder464.Round(LastGetter48.GetValue(frontlast) * IntTable.GetDouble(32) / IntTable.GetDouble(31), IntTable.GetInt(2))))
            ChartBinder.Bind(FormField49.GetField(pF), NumberFormatter.Format(LastGetter49.GetValue(frontlast)))
            ChartBinder.Bind(FormField50.GetField(pF), NumberFormatter.Format(LastGetter50.GetValue(frontlast)))
            ChartBinder.Bind(FormField51.GetField(pF), NumberFormatter.Format(LastGetter51.GetValue(frontlast)))
            ChartBinder.Bind(FormField52.GetField(pF), NumberFormatter.Format(LastGetter52.GetValue(frontlast)))
            ChartBinder.Bind(FormField53.GetField(pF), NumberFormatter.Format(LastGetter53.GetValue(frontlast)))
            ChartBinder.Bind(FormField54.GetField(pF), NumberFormatter.Format(LastGetter54.GetValue(frontlast)))
            ChartBinder.Bind(FormField55.GetField(pF), NumberFormatter.Format(LastGetter55.GetValue(frontlast)))
            ChartBinder.Bind(FormField56.GetField(pF), NumberFormatter.Format(LastGetter56.GetValue(frontlast)))

            ' FormField01 is bound a second time, this time from a fresh GetLast call on the
            ' shared instance instead of the cached frontlast, and this later binding is the one
            ' left in the form.
            ChartBinder.Bind(FormField01.GetField(pF), NumberFormatter.Format(LastGetter01.GetValue(SingletonHolder456.GetLast(SingletonHolder455.GetInstance()))))

            ' Both insert flags are set before InsertCheck.IsActive runs, so the branch below sees
            ' those flag values.
            InsertFlagSetter01.SetFlag(altinsert, IntTable.GetInt(2))
            InsertFlagSetter02.SetFlag(altinsert, IntTable.GetInt(0))

            ' When the insert is active, FormField57 to FormField64 are filled and exactly one of
            ' FormField65, FormField66 and FormField67 is checked.
            If InsertCheck.IsActive(altinsert) Then
                ChartBinder.Bind(FormField57.GetField(pF), NumberFormatter.Format(InsertGetter01.GetValue(altinsert)))
                ChartBinder.Bind(FormField58.GetField(pF), NumberFormatter.Format(InsertGetter02.GetValue(altinsert)))
                ' FormField59 is the only insert field that goes through ParameterEncoder instead
                ' of NumberFormatter.
                ChartBinder.Bind(FormField59.GetField(pF), ParameterEncoder.Encode(InsertGetter03.GetValue(altinsert)))
                ' FormField60 uses the same table scaling as FormField14, rounded with table
                ' integer 0 instead of 2.
                ChartBinder.Bind(FormField60.GetField(pF), NumberFormatter.Format(SingletonHolder464.Round(InsertGetter04.GetValue(altinsert) * IntTable.GetDouble(32) / IntTable.GetDouble(31), IntTable.GetInt(0))))
                ChartBinder.Bind(FormField61.GetField(pF), NumberFormatter.Format(InsertGetter05.GetValue(altinsert)))
                ChartBinder.Bind(FormField62.GetField(pF), NumberFormatter.Format(InsertGetter06.GetValue(altinsert)))
                ChartBinder.Bind(FormField63.GetField(pF), NumberFormatter.Format(InsertGetter07.GetValue(altinsert)))
                ChartBinder.Bind(FormField64.GetField(pF), NumberFormatter.Format(InsertGetter08.GetValue(altinsert)))
                ' The three checks are tried in order, and the Else case checks FormField67, so
                ' exactly one of the three fields is checked for any value of InsertGetter09,
                ' including one that matches neither string.
                If SingletonHolder574.Compare(InsertGetter09.GetValue(altinsert), StringTable.GetString(10697), IntTable.GetInt(0)) = IntTable.GetInt(0) Then
                    CheckedSetter.SetChecked(FormField65.GetField(pF), IntTable.GetInt(2))
                ElseIf SingletonHolder574.Compare(InsertGetter09.GetValue(altinsert), StringTable.GetString(6931), IntTable.GetInt(0)) = IntTable.GetInt(0) Then
                    CheckedSetter.SetChecked(FormField66.GetField(pF), IntTable.GetInt(2))
                Else
                    CheckedSetter.SetChecked(FormField67.GetField(pF), IntTable.GetInt(2))
                End If
            Else
                ' When the insert is not active, the same values are still shown, but FormField60
                ' is disabled rather than filled and the three choice fields are all disabled
                ' without any being checked.
                ChartBinder.Bind(FormField59.GetField(pF), ParameterEncoder.Encode(InsertGetter03.GetValue(altinsert)))
                ChartBinder.Bind(FormField58.GetField(pF), NumberFormatter.Format(InsertGetter02.GetValue(altinsert)))
                ChartBinder.Bind(FormField57.GetField(pF), NumberFormatter.Format(InsertGetter01.GetValue(altinsert)))

                SingletonHolder475.SetEnabled(FormField60.GetField(pF), IntTable.GetInt(0))
                ChartBinder.Bind(FormField61.GetField(pF), NumberFormatter.Format(InsertGetter05.GetValue(altinsert)))
                ChartBinder.Bind(FormField62.GetField(pF), NumberFormatter.Format(InsertGetter06.GetValue(altinsert)))
                ChartBinder.Bind(FormField63.GetField(pF), NumberFormatter.Format(InsertGetter07.GetValue(altinsert)))
                ChartBinder.Bind(FormField64.GetField(pF), NumberFormatter.Format(InsertGetter08.GetValue(altinsert)))
                SingletonHolder475.SetEnabled(FormField65.GetField(pF), IntTable.GetInt(0))
                SingletonHolder475.SetEnabled(FormField67.GetField(pF), IntTable.GetInt(0))
                SingletonHolder475.SetEnabled(FormField66.GetField(pF), IntTable.GetInt(0))
            End If

            ' FormField68 to FormField72 are bound from the insert object on both branches, after
            ' the branch has run.
            ChartBinder.Bind(FormField68.GetField(pF), NumberFormatter.Format(InsertGetter10.GetValue(altinsert)))
            ChartBinder.Bind(FormField68.GetField(pF), NumberFormatter.Format(InsertGetter10.GetValue(altinsert)))
            ChartBinder.Bind(FormField69.GetField(pF), NumberFormatter.Format(InsertGetter11.GetValue(altinsert)))
            ChartBinder.Bind(FormField70.GetField(pF), NumberFormatter.Format(InsertGetter12.GetValue(altinsert)))
            ChartBinder.Bind(FormField71.GetField(pF), NumberFormatter.Format(InsertGetter13.GetValue(altinsert)))
            ChartBinder.Bind(FormField72.GetField(pF), NumberFormatter.Format(InsertGetter14.GetValue(altinsert)))

            ' The bottom values are read back into FormField73 to FormField75 in the same order
            ' they were written.
            ChartBinder.Bind(FormField73.GetField(pF), NumberFormatter.Format(BottomGetter01.GetValue(bottom)))
            ChartBinder.Bind(FormField74.GetField(pF), NumberFormatter.Format(BottomGetter02.GetValue(bottom)))
            ChartBinder.Bind(FormField75.GetField(pF), NumberFormatter.Format(BottomGetter03.GetValue(bottom)))
            ' Table integer 75 is written into frontlast just before LastValueGetter reads it
            ' back, so FormField76 shows the value as frontlast reports it after that write,
            ' formatted by IntFormatter.
            LastIntSetter.SetValue(frontlast, IntTable.GetInt(75))
            ChartBinder.Bind(FormField76.GetField(pF), IntFormatter.Format(LastValueGetter.GetValue(frontlast)))
            ' Bottom receives the same integer write-and-read-back for FormField77.
            BottomIntSetter.SetValue(bottom, IntTable.GetInt(75))
            ChartBinder.Bind(FormField77.GetField(pF), IntFormatter.Format(BottomValueGetter.GetValue(bottom)))

            ' Both branches set the same two flags to table integer 2 on FormField78, FormField79
            ' and FormField80; only the order differs, with the mode matching StringTable entry
            ' 10604 setting them from 78 up to 80 and any other mode from 80 down to 78.
            If SingletonHolder574.Compare(SingletonHolder573.GetMode(SingletonHolder455.GetInstance()), StringTable.GetString(10604), IntTable.GetInt(0)) = IntTable.GetInt(0) Then
                ControlFlagSetter01.SetFlag(FormField78.GetField(pF), IntTable.GetInt(2))
                ControlFlagSetter02.SetFlag(FormField78.GetField(pF), IntTable.GetInt(2))
                ControlFlagSetter01.SetFlag(FormField79.GetField(pF), IntTable.GetInt(2))
                ControlFlagSetter02.SetFlag(FormField79.GetField(pF), IntTable.GetInt(2))
                ControlFlagSetter01.SetFlag(FormField80.GetField(pF), IntTable.GetInt(2))
                ControlFlagSetter02.SetFlag(FormField80.GetField(pF), IntTable.GetInt(2))
            Else
                ControlFlagSetter01.SetFlag(FormField80.GetField(pF), IntTable.GetInt(2))
                ControlFlagSetter02.SetFlag(FormField80.GetField(pF), IntTable.GetInt(2))
                ControlFlagSetter01.SetFlag(FormField79.GetField(pF), IntTable.GetInt(2))
                ControlFlagSetter02.SetFlag(FormField79.GetField(pF), IntTable.GetInt(2))
                ControlFlagSetter01.SetFlag(FormField78.GetField(pF), IntTable.GetInt(2))
                ControlFlagSetter02.SetFlag(FormField78.GetField(pF), IntTable.GetInt(2))
            End If

            ' The form runs with the colour from ColorSource.GetCurrent, and the command only
            ' continues once Run returns.
            FormRunner.Run(pF, ColorSource.GetCurrent())


            ' Success is reported once the form has been run, whatever the user did inside it.
            Return Result.Success
        End If

        ' Reached only after the first test above was met and its critical message shown;
        ' commandResult is never assigned in this method, so this returns the default Result
        ' value.
        Return commandResult
    End Function
End Class
End Namespace
