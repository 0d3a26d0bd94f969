' Runs a morph dialog and a shared morph-preparation step for a Rhino plug-in. One button lets the
' user pick a file, checks that it opens, and keeps its path in NameTextBox. The other button
' writes the form's checkboxes and text boxes into the plug-in's DocumentSettings and the active
' last. PrepareToMorph reads the same DocumentSettings: it snapshots the bottom, insert and last
' geometry around a call to bpn.ybm, then checks object counts and looks for point objects before
' calling dpq.acbo. The checkbox handlers enable or disable the scale and option boxes to match
' the boxes they depend on.
Imports System.IO
Imports Rhino.DocObjects
Imports Rhino.Geometry

Public Class MorphForm

    ''' <summary>
    ''' Lets the user choose a file and records its path in NameTextBox only if the name passes the
    ''' substring test and the file can be opened.
    ''' </summary>
    Private Sub ApplyButton_Click(sender As Object, e As EventArgs) Handles ApplyButton.Click
        Dim fileStream As Stream = Nothing
        Dim fileDialog As New OpenFileDialog()
        ' FilterIndex is 1-based, so this preselects the second entry of the filter set two lines
        ' below; the order of these assignments does not matter because ShowDialog reads them all.
        fileDialog.FilterIndex = 2
        fileDialog.RestoreDirectory = True
        fileDialog.Filter = StringTable.sus(54833)
        If fileDialog.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            Try
                Dim fileName As String = fileDialog.FileName
                ' InStr returns a 1-based position, or 0 when the text is absent, so any match
                ' rejects the file; CompareMethod.Binary makes the test case-sensitive.
                If InStr(fileName, StringTable.sus(54533), CompareMethod.Binary) > 0 Then
                    MsgBox(StringTable.sus(54555), MsgBoxStyle.OkOnly, StringTable.sus(54405))
                    ' Returning inside Try still runs Finally, where fileStream is still Nothing,
                    ' so nothing is closed.
                    Return
                End If
                NameTextBox.Text = fileName
                ' The stream is opened only to prove the file is readable and is closed at once in
                ' Finally; nothing is read from it, and NameTextBox has already been set if
                ' OpenFile throws.
                fileStream = fileDialog.OpenFile()
            Catch ex As Exception
                ' Failures from OpenFile, such as a locked or missing file, reach the user as the
                ' exception message appended to a fixed prefix.
                MsgBox(StringTable.sus(54417) & ex.Message, MsgBoxStyle.OkOnly, StringTable.sus(54405))
            Finally
                If fileStream IsNot Nothing Then
                    fileStream.Close()
                End If
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Despite its name, this handler commits the form: it stops when no file path was chosen,
    ''' otherwise it pushes every control's value into DocumentSettings and the active last, then
    ''' calls ExitHandler.abqa and mh.tvn(False).
    ''' </summary>
    Private Sub CancelButton_Click(sender As Object, e As EventArgs) Handles CancelButton.Click
        If NameTextBox.Text = "" Then
            MsgBox(StringTable.sus(54217), MsgBoxStyle.OkOnly, StringTable.sus(59332))
            Return
        End If
        ' The settings object is fetched once, so every setter below writes to the same
        ' DocumentSettings instance.
        Dim settings As DocumentSettings = SingletonHolder476.GetDocumentSettings(SingletonHolder455.GetPlugIn())
        If EnableCheckBox1.Checked Then
            ' Each checkbox's Checked state is passed as True or False to its own setter;
            ' EnableCheckBox2 is not stored here, it only gates ScaleTextBox and OptionTextBox9.
            [me].tvh(settings, True)
        Else
            [me].tvh(settings, False)
        End If
        If EnableCheckBox3.Checked Then
            lf.ttl(settings, True)
        Else
            lf.ttl(settings, False)
        End If
        If EnableCheckBox4.Checked Then
            lg.ttn(settings, True)
        Else
            lg.ttn(settings, False)
        End If
        ' Each box is paired with a setter by the order of the calls, not by its number; for
        ' example ValueTextBox9 feeds kr.tsj and OptionTextBox5 feeds kz.tsz, so check the pairing
        ' when adding or renaming boxes.
        ko.tsd(settings, IntegerConverter.ToInteger(ValueTextBox1.Text))
        kp.tsf(settings, IntegerConverter.ToInteger(ValueTextBox2.Text))
        kq.tsh(settings, IntegerConverter.ToInteger(ValueTextBox3.Text))
        kr.tsj(settings, IntegerConverter.ToInteger(ValueTextBox9.Text))
        ks.tsl(settings, IntegerConverter.ToInteger(ValueTextBox8.Text))
        kt.tsn(settings, IntegerConverter.ToInteger(ValueTextBox7.Text))
        ku.tsp(settings, IntegerConverter.ToInteger(ValueTextBox4.Text))
        kv.tsr(settings, IntegerConverter.ToInteger(ValueTextBox5.Text))
        kw.tst(settings, IntegerConverter.ToInteger(ValueTextBox6.Text))
        kx.tsv(settings, IntegerConverter.ToInteger(OptionTextBox1.Text))
        ky.tsx(settings, IntegerConverter.ToInteger(OptionTextBox2.Text))
        kz.tsz(settings, IntegerConverter.ToInteger(OptionTextBox5.Text))
        la.ttb(settings, IntegerConverter.ToInteger(OptionTextBox4.Text))
        lb.ttd(settings, IntegerConverter.ToInteger(OptionTextBox3.Text))
        lc.ttf(settings, IntegerConverter.ToInteger(OptionTextBox8.Text))
        ld.tth(settings, IntegerConverter.ToInteger(OptionTextBox7.Text))
        le.ttj(settings, IntegerConverter.ToInteger(OptionTextBox6.Text))
        ' These two boxes go through ValueConverter2.abpi instead of IntegerConverter.ToInteger;
        ' their values are stored even when EnableCheckBox2 has disabled the boxes.
        dpl.acbe(settings, ValueConverter2.abpi(OptionTextBox9.Text))
        dpm.acbg(settings, ValueConverter2.abpi(ScaleTextBox.Text))
        mg.tvl(settings, NameTextBox.Text)
        ' The two offset boxes are passed as raw text to the active last rather than to
        ' DocumentSettings.
        dpn.acbi(SingletonHolder456.GetActiveLast(SingletonHolder455.GetPlugIn()), OffsetTextBox.Text)
        dpo.acbk(SingletonHolder456.GetActiveLast(SingletonHolder455.GetPlugIn()), OffsetTextBox2.Text)
        ExitHandler.abqa(ActiveDocumentProvider.abpy())
        mh.tvn(False)
    End Sub

    ''' <summary>
    ''' Shared entry point that reads all inputs from the plug-in's current state and
    ''' DocumentSettings, not from a form instance.
    ''' </summary>
    Public Shared Sub PrepareToMorph(Scripted As Boolean)
        Dim currentLast As Last = SingletonHolder456.GetActiveLast(SingletonHolder455.GetPlugIn())
        Dim currentInsert As Insert = SingletonHolder457.GetActiveInsert(SingletonHolder455.GetPlugIn())
        Dim currentBottom As Bottom = SingletonHolder535.tfs(SingletonHolder455.GetPlugIn())
        Dim currentFoot As Foot = SingletonHolder479.tbk(SingletonHolder455.GetPlugIn())
        Dim otherLast As Last = bpp.ybq(SingletonHolder455.GetPlugIn())
        Dim otherInsert As Insert = bpq.ybs(SingletonHolder455.GetPlugIn())
        Dim otherBottom As Bottom = bpr.ybu(SingletonHolder455.GetPlugIn())
        Dim otherFoot As Foot = bpo.ybo(SingletonHolder455.GetPlugIn())
        Dim settings As DocumentSettings = SingletonHolder476.GetDocumentSettings(SingletonHolder455.GetPlugIn())
        CommandPrompt2.tny(StringTable.sus(58606) & afz.vio(currentLast) & StringTable.sus(58440) & aga.viq(currentLast) & StringTable.sus(58460), False)

        Dim bottomBrep As Brep = Nothing
        Dim insertBrep As Brep = Nothing
        Dim lastBrep1 As Brep = Nothing
        Dim lastBrep2 As Brep = Nothing
        Dim lastBrep3 As Brep = Nothing
        Dim lastBrep4 As Brep = Nothing
        Dim bottomSubD As SubD = Nothing
        Dim insertSubD As SubD = Nothing
        Dim lastSubD1 As SubD = Nothing
        Dim lastSubD2 As SubD = Nothing
        Dim lastSubD3 As SubD = Nothing
        Dim lastSubD4 As SubD = Nothing
        Dim objectCount As Integer
        Dim selectedCount As Integer

        Try
            ' Any object returned by il.toa aborts the morph. An exception while counting is
            ' swallowed, and the morph continues with the count reached so far.
            Dim selectedObjects As IEnumerable(Of RhinoObject) = il.toa(DocumentAccess2.GetObjects(ShapeLookup.tma(SingletonHolder455.GetPlugIn())), False, False)
            For Each selectedObject As RhinoObject In selectedObjects
                selectedCount += 1
            Next
            If selectedCount > 0 Then
                MsgBox(StringTable.sus(58284), MsgBoxStyle.OkOnly, StringTable.sus(64615))
                Return
            End If
        Catch ex As Exception
        End Try

        ' Each getter is called and duplicated twice in the test, then once more for the stored
        ' copy, so it must return the same geometry on every call.
        If gq.tkm(currentBottom) IsNot Nothing AndAlso ShellHolder013.Duplicate(gq.tkm(currentBottom)) IsNot Nothing Then
            bottomBrep = DirectCast(ShellHolder013.Duplicate(gq.tkm(currentBottom)), Brep)
        End If
        If BrepConverter.ukn(currentInsert) IsNot Nothing AndAlso ShellHolder013.Duplicate(BrepConverter.ukn(currentInsert)) IsNot Nothing Then
            ' Unlike the other parts, the insert brep keeps the reference returned by
            ' BrepConverter.ukn; a duplicate is made only when it is written back below.
            insertBrep = BrepConverter.ukn(currentInsert)
        End If
        If abh.uzf(currentLast) IsNot Nothing AndAlso ShellHolder013.Duplicate(abh.uzf(currentLast)) IsNot Nothing Then
            lastBrep1 = DirectCast(pg.ubh(ShellHolder013.Duplicate(abh.uzf(currentLast))), Brep)
        End If
        If zt.uwd(currentLast) IsNot Nothing AndAlso ShellHolder013.Duplicate(zt.uwd(currentLast)) IsNot Nothing Then
            lastBrep2 = DirectCast(pg.ubh(ShellHolder013.Duplicate(zt.uwd(currentLast))), Brep)
        End If
        If abj.uzj(currentLast) IsNot Nothing AndAlso ShellHolder013.Duplicate(abj.uzj(currentLast)) IsNot Nothing Then
            lastBrep3 = DirectCast(pg.ubh(ShellHolder013.Duplicate(abj.uzj(currentLast))), Brep)
        End If
        If abi.uzh(currentLast) IsNot Nothing AndAlso ShellHolder013.Duplicate(abi.uzh(currentLast)) IsNot Nothing Then
            lastBrep4 = DirectCast(pg.ubh(ShellHolder013.Duplicate(abi.uzh(currentLast))), Brep)
        End If
        If uq.ulx(currentBottom) IsNot Nothing AndAlso pg.ubh(uq.ulx(currentBottom)) IsNot Nothing Then
            bottomSubD = DirectCast(pg.ubh(uq.ulx(currentBottom)), SubD)
        End If
        If ng.txl(currentInsert) IsNot Nothing AndAlso pg.ubh(ng.txl(currentInsert)) IsNot Nothing Then
            insertSubD = ng.txl(currentInsert)
        End If
        If gw.tky(currentLast) IsNot Nothing AndAlso pg.ubh(gw.tky(currentLast)) IsNot Nothing Then
            ' The last SubD parts pass through pg.ubh twice before the cast, while the bottom SubD
            ' passes once and the insert SubD not at all.
            lastSubD1 = DirectCast(pg.ubh(pg.ubh(gw.tky(currentLast))), SubD)
        End If
        If gt.tks(currentLast) IsNot Nothing AndAlso pg.ubh(gt.tks(currentLast)) IsNot Nothing Then
            lastSubD2 = DirectCast(pg.ubh(pg.ubh(gt.tks(currentLast))), SubD)
        End If
        If gx.tla(currentLast) IsNot Nothing AndAlso pg.ubh(gx.tla(currentLast)) IsNot Nothing Then
            lastSubD3 = DirectCast(pg.ubh(pg.ubh(gx.tla(currentLast))), SubD)
        End If
        If gv.tkw(currentLast) IsNot Nothing AndAlso pg.ubh(gv.tkw(currentLast)) IsNot Nothing Then
            lastSubD4 = DirectCast(pg.ubh(pg.ubh(gv.tkw(currentLast))), SubD)
        End If

        ' The flag stored in settings mirrors CurveAnalyzer.uzd for the current last.
        If CurveAnalyzer.uzd(currentLast) Then
            dpp.acbm(settings, True)
        Else
            dpp.acbm(settings, False)
        End If
        ' The component is morphed on its layer, the document's component layer, when the morph
        ' takes it (the form's fourth box, the scripted morph's toggle).
        currentLast.ComponentLayerToMorph = If(settings.MorphComponent, settings.LayerBottom.Name, Nothing)
        ' The geometry snapshots above are taken before this call and written back after it, so
        ' the bottom, insert and last parts end up holding copies of their pre-call geometry;
        ' moving the capture after this line would restore whatever ybm left.
        bpn.ybm(SingletonHolder455.GetPlugIn(), True)
        CommandPrompt2.tny(StringTable.sus(64627) & mf.tvj(settings) & StringTable.sus(58460), True)

        ' Each part is restored only if it was captured, and each gets a fresh duplicate so the
        ' snapshot itself is never attached.
        If bottomBrep IsNot Nothing Then
            uv.umh(currentBottom, DirectCast(ShellHolder013.Duplicate(bottomBrep), Brep))
        End If
        If insertBrep IsNot Nothing Then
            ObjectAttacher.Invoke(currentInsert, DirectCast(ShellHolder013.Duplicate(insertBrep), Brep))
        End If
        If lastBrep1 IsNot Nothing Then
            qk.udl(currentLast, DirectCast(ShellHolder013.Duplicate(lastBrep1), Brep))
        End If
        If lastBrep2 IsNot Nothing Then
            qe.ucz(currentLast, DirectCast(ShellHolder013.Duplicate(lastBrep2), Brep))
        End If
        If lastBrep3 IsNot Nothing Then
            qn.udr(currentLast, DirectCast(ShellHolder013.Duplicate(lastBrep3), Brep))
        End If
        If lastBrep4 IsNot Nothing Then
            qh.udf(currentLast, DirectCast(ShellHolder013.Duplicate(lastBrep4), Brep))
        End If
        If bottomSubD IsNot Nothing Then
            xg.urd(currentBottom, DirectCast(pg.ubh(bottomSubD), SubD))
        End If
        If insertSubD IsNot Nothing Then
            qp.udv(currentInsert, DirectCast(pg.ubh(insertSubD), SubD))
        End If
        If lastSubD1 IsNot Nothing Then
            qj.udj(currentLast, DirectCast(pg.ubh(lastSubD1), SubD))
        End If
        If lastSubD2 IsNot Nothing Then
            qd.ucx(currentLast, DirectCast(pg.ubh(lastSubD2), SubD))
        End If
        If lastSubD3 IsNot Nothing Then
            qm.udp(currentLast, DirectCast(pg.ubh(lastSubD3), SubD))
        End If
        If lastSubD4 IsNot Nothing Then
            qg.udd(currentLast, DirectCast(pg.ubh(lastSubD4), SubD))
        End If

        Dim enumeratorSettings As New ObjectEnumeratorSettings()
        ' The same enumerator settings are reused with two different filters; more than two
        ' matches under either filter shows a message and skips the rest.
        ObjectFilterSetter.tlw(enumeratorSettings, StringTable.sus(64585))
        For Each filteredObject As RhinoObject In ObjectEnumeratorBuilder.tmc(DocumentAccess2.GetObjects(ShapeLookup.tma(SingletonHolder455.GetPlugIn())), enumeratorSettings)
            objectCount += 1
        Next
        ' For example, three matches under the first filter stop here. The settings and geometry
        ' changes above stay in place either way.
        If objectCount > 2 Then
            MsgBox(StringTable.sus(64592), MsgBoxStyle.OkOnly, StringTable.sus(64615))
        Else
            ObjectFilterSetter.tlw(enumeratorSettings, StringTable.sus(63017))
            ' Resetting is required. Otherwise the second count adds to the first, and two matches
            ' followed by one would total three and be rejected.
            objectCount = 0
            For Each filteredObject As RhinoObject In ObjectEnumeratorBuilder.tmc(DocumentAccess2.GetObjects(ShapeLookup.tma(SingletonHolder455.GetPlugIn())), enumeratorSettings)
                objectCount += 1
            Next
            If objectCount > 2 Then
                MsgBox(StringTable.sus(64592), MsgBoxStyle.OkOnly, StringTable.sus(64615))
            Else
                CommandPrompt2.tny(StringTable.sus(63012), False)
                Dim documentObjects As IEnumerable(Of RhinoObject) = il.toa(DocumentAccess2.GetObjects(ShapeLookup.tma(SingletonHolder455.GetPlugIn())), False, False)
                ' A single PointObject among the returned objects cancels the morph before
                ' anything further runs.
                For Each documentObject As RhinoObject In documentObjects
                    Dim pointObject As PointObject = TryCast(documentObject, PointObject)
                    If pointObject IsNot Nothing Then
                        MsgBox(StringTable.sus(63007), MsgBoxStyle.OkOnly, StringTable.sus(64615))
                        Return
                    End If
                Next
                ' Both sides of And are evaluated even when the first is True, so tiq is always
                ' called here.
                If ObjectTypeChecks.tiu(SingletonHolder456.GetActiveLast(SingletonHolder455.GetPlugIn())) = False And SingletonHolder573.tiq(SingletonHolder455.GetPlugIn()) = StringTable.sus(62950) Then
                    ' A False answer from dbw.abac ends the method without calling ViewSetter.twf
                    ' or dpq.acbo.
                    If dbw.abac(StringTable.sus(62960)) = False Then Return
                    ViewSetter.twf(SingletonHolder456.GetActiveLast(SingletonHolder455.GetPlugIn()), True)
                End If
                dpq.acbo()
                CommandPrompt2.tny(StringTable.sus(62943), False)
            End If
        End If
    End Sub

    Private Sub EnableCheckBox2_CheckedChanged(sender As Object, e As EventArgs) Handles EnableCheckBox2.CheckedChanged
        ' Both boxes follow this checkbox's state directly. EnableCheckBox4's handler can also
        ' override them when it disables this checkbox.
        If EnableCheckBox2.Checked Then
            ScaleTextBox.Enabled = True
            OptionTextBox9.Enabled = True
        Else
            ScaleTextBox.Enabled = False
            OptionTextBox9.Enabled = False
        End If
    End Sub

    Private Sub EnableCheckBox4_CheckedChanged(sender As Object, e As EventArgs) Handles EnableCheckBox4.CheckedChanged
        ' Unchecking 4 forces 3 on, so after 4 is cleared, EnableCheckBox3 is always checked.
        If EnableCheckBox4.Checked = False Then
            EnableCheckBox3.Checked = True
        End If
        ' Checking 4 enables EnableCheckBox2; ScaleTextBox and OptionTextBox9 then follow that
        ' box's checked state.
        If EnableCheckBox4.Checked Then
            EnableCheckBox2.Enabled = True
            ScaleTextBox.Enabled = EnableCheckBox2.Checked
            OptionTextBox9.Enabled = EnableCheckBox2.Checked
            Return
        End If
        ' With 4 cleared, both boxes and EnableCheckBox2 are disabled whatever
        ' EnableCheckBox2.Checked holds; its checked state is kept for when 4 is checked again.
        ScaleTextBox.Enabled = False
        OptionTextBox9.Enabled = False
        EnableCheckBox2.Enabled = False
    End Sub

End Class
