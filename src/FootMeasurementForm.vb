''' <summary>
''' Copies numbers typed into the form's twenty value boxes and its radio choice onto the foot
''' returned by SingletonHolder479.tbk for the plug-in. Save writes part of the boxes and the radio
''' choice, then recomputes values from the foot into the plug-in panel's read-outs and ends by
''' setting a preference flag and calling the exit handler on the active document. Closing writes
''' all boxes again, applies the radio choice, runs shape updates chosen by the document settings,
''' and then refreshes the view. Each handler fetches the foot from the plug-in itself, so the form
''' keeps no state of its own beyond its controls.
''' </summary>
Public Class FootMeasurementForm

    ''' <summary>
    ''' Runs on every close, including after Save, so values typed after the last Save are still
    ''' stored on the foot here.
    ''' </summary>
    Private Sub FootMeasurementForm_FormClosed(sender As Object, e As EventArgs) Handles Me.FormClosed

        ' Foot, last and settings are fetched once up front; the settings branch below reads the
        ' last only through bbf.wyw.
        Dim currentFoot As Foot
        currentFoot = SingletonHolder479.tbk(SingletonHolder455.GetPlugIn())
        Dim currentLast As Last
        currentLast = SingletonHolder456.GetActiveLast(SingletonHolder455.GetPlugIn())
        Dim settings As DocumentSettings
        settings = SingletonHolder476.GetDocumentSettings(SingletonHolder455.GetPlugIn())

        ' A box that is empty or not a number is skipped and the foot keeps its previous value.
        If IsNumeric(ValueBox9.Text) Then ehe.adkq(currentFoot, CDbl(ValueBox9.Text))
        If IsNumeric(ValueBox5.Text) Then ehi.adky(currentFoot, CDbl(ValueBox5.Text))
        If IsNumeric(ValueBox4.Text) Then ehh.adkw(currentFoot, CDbl(ValueBox4.Text))
        If IsNumeric(ValueBox3.Text) Then SingletonHolder02.SetValue(currentFoot, CDbl(ValueBox3.Text))
        If IsNumeric(ValueBox2.Text) Then SingletonHolder01.SetValue(currentFoot, CDbl(ValueBox2.Text))
        If IsNumeric(ValueBox1.Text) Then dkc.abqo(currentFoot, CDbl(ValueBox1.Text) * DataTables.GetDouble(31) / DataTables.GetDouble(32))
        If IsNumeric(ValueBox8.Text) Then ehf.adks(currentFoot, CDbl(ValueBox8.Text))
        If IsNumeric(ValueBox7.Text) Then ehg.adku(currentFoot, CDbl(ValueBox7.Text))
        If IsNumeric(ValueBox20.Text) Then eyi.aesy(currentFoot, CDbl(ValueBox20.Text))
        If IsNumeric(ValueBox19.Text) Then eyh.aesw(currentFoot, CDbl(ValueBox19.Text))
        If IsNumeric(ValueBox16.Text) Then eyg.aesu(currentFoot, CDbl(ValueBox16.Text))
        If IsNumeric(ValueBox18.Text) Then eyk.aetc(currentFoot, CDbl(ValueBox18.Text))
        If IsNumeric(ValueBox17.Text) Then eyj.aeta(currentFoot, CDbl(ValueBox17.Text))
        If IsNumeric(ValueBox11.Text) Then dkd.abqq(currentFoot, CDbl(ValueBox11.Text) * DataTables.GetDouble(31) / DataTables.GetDouble(32))
        If IsNumeric(ValueBox6.Text) Then djp.abpo(currentFoot, CDbl(ValueBox6.Text))
        If IsNumeric(ValueBox15.Text) Then djs.abpu(currentFoot, CDbl(ValueBox15.Text))
        If eev.adfy(currentFoot) Then djs.abpu(currentFoot, -bde.xcu(currentFoot))
        If IsNumeric(ValueBox14.Text) Then djr.abps(currentFoot, CDbl(ValueBox14.Text))
        If eev.adfy(currentFoot) Then djr.abps(currentFoot, -bdg.xcy(currentFoot))
        If IsNumeric(ValueBox10.Text) Then djq.abpq(currentFoot, CDbl(ValueBox10.Text))
        If IsNumeric(ValueBox13.Text) Then dkb.abqm(currentFoot, CDbl(ValueBox13.Text))
        If IsNumeric(ValueBox12.Text) Then SingletonHolder03.SetValue(currentFoot, CDbl(ValueBox12.Text))

        ' The first checked radio wins in the order 4, 1, 2, 3, each mapping to a different table
        ' entry (13, 21, 1, 58); if none is checked, dke.abqs is not called and the foot keeps its
        ' earlier value.
        If ChoiceRadio4.Checked Then
            dke.abqs(currentFoot, DataTables.GetDouble(13))

        ElseIf ChoiceRadio1.Checked Then
            dke.abqs(currentFoot, DataTables.GetDouble(21))

        ElseIf ChoiceRadio2.Checked Then
            dke.abqs(currentFoot, DataTables.GetDouble(1))

        ElseIf ChoiceRadio3.Checked Then
            dke.abqs(currentFoot, DataTables.GetDouble(58))
        End If

        ' Shape updates apply only when the settings mode is not the 62452 string and the object
        ' kind matches one of two keys; Or evaluates both KeyMatcher calls every time.
        If DocumentSettingsReader.wyy(settings) <> StringTable.sus(62452) Then
                If KeyMatcher.wzm(ObjectKindResolver.wwy(settings), StringTable.sus(62416)) Or KeyMatcher.wzm(ObjectKindResolver.wwy(settings), StringTable.sus(62259)) Then
                    ' The mode picks the updates: 62218 runs eyl.aete and, unless bbf.wyw holds
                    ' for the last, ddd.abcq; 62065 runs eym.aetg and ddc.abco with False; 62228
                    ' runs eyl.aete, skips ddd.abcq, then runs eym.aetg and ddc.abco with True.
                    If DocumentSettingsReader.wyy(settings) = StringTable.sus(62218) Or DocumentSettingsReader.wyy(settings) = StringTable.sus(62228) Then
                        eyl.aete(currentFoot, ShapeLookup.tma(SingletonHolder455.GetPlugIn()))
                        If Not bbf.wyw(currentLast) And DocumentSettingsReader.wyy(settings) = StringTable.sus(62218) Then ddd.abcq(currentFoot, ShapeLookup.tma(SingletonHolder455.GetPlugIn()))
                    End If
                    If DocumentSettingsReader.wyy(settings) = StringTable.sus(62065) Or DocumentSettingsReader.wyy(settings) = StringTable.sus(62228) Then
                        eym.aetg(currentFoot, ShapeLookup.tma(SingletonHolder455.GetPlugIn()))
                        If DocumentSettingsReader.wyy(settings) = StringTable.sus(62228) Then
                            If Not bbf.wyw(currentLast) Then ddc.abco(currentFoot, True, ShapeLookup.tma(SingletonHolder455.GetPlugIn()))
                        Else
                            If Not bbf.wyw(currentLast) Then ddc.abco(currentFoot, False, ShapeLookup.tma(SingletonHolder455.GetPlugIn()))
                        End If
                    End If
                End If
            End If

        ViewControls.wzu(settings, False)
        bbk.wzg(SingletonHolder476.GetDocumentSettings(SingletonHolder455.GetPlugIn()), Nothing)
        bfb.xgo(bfa.xgm(ShapeLookup.tma(SingletonHolder455.GetPlugIn())), True)

    End Sub

    ''' <summary>
    ''' Save writes only a subset of the boxes and skips ValueBox1, 2, 3, 11, 13, 14 and 15. Those
    ''' are stored only when the form closes. A box that is empty or not a number is skipped.
    ''' </summary>
    Private Sub SaveButton_Click(sender As Object, e As EventArgs) Handles SaveButton.Click

        ' Unlike closing, Save has no eev.adfy overrides and no settings-dependent shape updates.
        Dim currentFoot As Foot
        currentFoot = SingletonHolder479.tbk(SingletonHolder455.GetPlugIn())

        If IsNumeric(ValueBox9.Text) Then
            ehe.adkq(currentFoot, CDbl(ValueBox9.Text))
        End If
        If IsNumeric(ValueBox12.Text) Then
            SingletonHolder03.SetValue(currentFoot, CDbl(ValueBox12.Text))
        End If
        If IsNumeric(ValueBox4.Text) Then
            ehh.adkw(currentFoot, CDbl(ValueBox4.Text))
        End If
        If IsNumeric(ValueBox5.Text) Then
            ehi.adky(currentFoot, CDbl(ValueBox5.Text))
        End If
        If IsNumeric(ValueBox6.Text) Then
            djp.abpo(currentFoot, CDbl(ValueBox6.Text))
        End If
        If IsNumeric(ValueBox10.Text) Then
            djq.abpq(currentFoot, CDbl(ValueBox10.Text))
        End If
        If IsNumeric(ValueBox8.Text) Then
            ehf.adks(currentFoot, CDbl(ValueBox8.Text))
        End If
        If IsNumeric(ValueBox16.Text) Then
            eyg.aesu(currentFoot, CDbl(ValueBox16.Text))
        End If
        If IsNumeric(ValueBox19.Text) Then
            eyh.aesw(currentFoot, CDbl(ValueBox19.Text))
        End If
        If IsNumeric(ValueBox7.Text) Then
            ehg.adku(currentFoot, CDbl(ValueBox7.Text))
        End If
        If IsNumeric(ValueBox20.Text) Then
            eyi.aesy(currentFoot, CDbl(ValueBox20.Text))
        End If
        If IsNumeric(ValueBox17.Text) Then
            eyj.aeta(currentFoot, CDbl(ValueBox17.Text))
        End If
        If IsNumeric(ValueBox18.Text) Then
            eyk.aetc(currentFoot, CDbl(ValueBox18.Text))
        End If

        ' Each branch fetches the foot again from the plug-in instead of using currentFoot, but
        ' applies the same radio-to-table mapping as the close handler.
        If ChoiceRadio4.Checked Then
            dke.abqs(SingletonHolder479.tbk(SingletonHolder455.GetPlugIn()), DataTables.GetDouble(13))
        ElseIf ChoiceRadio1.Checked Then
            dke.abqs(SingletonHolder479.tbk(SingletonHolder455.GetPlugIn()), DataTables.GetDouble(21))
        ElseIf ChoiceRadio2.Checked Then
            dke.abqs(SingletonHolder479.tbk(SingletonHolder455.GetPlugIn()), DataTables.GetDouble(1))
        ElseIf ChoiceRadio3.Checked Then
            dke.abqs(SingletonHolder479.tbk(SingletonHolder455.GetPlugIn()), DataTables.GetDouble(58))
        End If

        ' The read-out targets all come from the plug-in's user control, so they are updated even
        ' though this form stays open.
        Dim panel As BrariRexPanel
        panel = SingletonHolder455.GetPlugIn().m_UserControl

        ' Each read-out is rounded by SingletonHolder464.Round with the same precision argument
        ' before formatting. The read-outs are refreshed only here, not on close.
        ChartBinder.ufl(bpb.yao(panel), NumberFormatter.ToText(SingletonHolder464.Round(ScaleCalculator.uyh(currentFoot), DataTables.GetInt(2))))
        ChartBinder.ufl(bpc.yaq(panel), NumberFormatter.ToText(SingletonHolder464.Round(bdn.xdm(currentFoot), DataTables.GetInt(2))))
        ChartBinder.ufl(bpd.yas(panel), NumberFormatter.ToText(SingletonHolder464.Round(bce.xau(currentFoot), DataTables.GetInt(2))))
        ChartBinder.ufl(bpe.yau(panel), NumberFormatter.ToText(SingletonHolder464.Round(TolerancePolicy.wmw(currentFoot), DataTables.GetInt(2))))
        ChartBinder.ufl(bpf.yaw(panel), NumberFormatter.ToText(SingletonHolder464.Round(bda.xcm(currentFoot), DataTables.GetInt(2))))
        ChartBinder.ufl(bpg.yay(panel), NumberFormatter.ToText(SingletonHolder464.Round(bdc.xcq(currentFoot), DataTables.GetInt(2))))
        ChartBinder.ufl(bph.yba(panel), NumberFormatter.ToText(SingletonHolder464.Round(bcm.xbk(currentFoot), DataTables.GetInt(2))))
        ChartBinder.ufl(bpi.ybc(panel), NumberFormatter.ToText(SingletonHolder464.Round(bco.xbo(currentFoot), DataTables.GetInt(2))))
        ChartBinder.ufl(bpj.ybe(panel), NumberFormatter.ToText(SingletonHolder464.Round(bcq.xbs(currentFoot), DataTables.GetInt(2))))
        ChartBinder.ufl(bpk.ybg(panel), NumberFormatter.ToText(SingletonHolder464.Round(bcs.xbw(currentFoot), DataTables.GetInt(2))))
        ChartBinder.ufl(SingletonHolder56.adpm(panel), NumberFormatter.ToText(SingletonHolder464.Round(bcu.xca(currentFoot), DataTables.GetInt(2))))
        ChartBinder.ufl(bpl.ybi(panel), NumberFormatter.ToText(SingletonHolder464.Round(bcy.xci(currentFoot), DataTables.GetInt(2))))
        ChartBinder.ufl(bpm.ybk(panel), NumberFormatter.ToText(SingletonHolder464.Round(bcw.xce(currentFoot), DataTables.GetInt(2))))

        ' The flag is set only after all thirteen read-outs are written, and the exit handler on
        ' the active document is the last step of Save.
        PreferenceStore.SetFlag(SingletonHolder455.GetPlugIn(), True)
        ExitHandler.abqa(ActiveDocumentProvider.abpy())

    End Sub

    ''' <summary>
    ''' The load handler is empty, so the boxes are not filled from the foot here and start with
    ''' whatever the designer set.
    ''' </summary>
    Private Sub FootMeasurementForm_Load(sender As Object, e As EventArgs) Handles Me.Load

    End Sub
End Class
