' Event handlers for a panel control that open menus, switch document layers on and off, send
' command text, and check state before updating a chart. Every handler that touches the document
' first gets the plugin object from SingletonHolder455.GetInstance() and its document from
' ShapeLookup.GetDocument. Each layer handler calls StateApplier.Apply whenever
' PluginCheckAlt.IsReady reports false, then changes the layer. The checkbox on the panel is set
' from the layer's new visibility, so the two stay in step. The notice handlers differ only in
' which string-table entry they pass to CommandPrompt2.Run.
Imports Rhino
Imports Rhino.Commands
Imports Rhino.DocObjects
Imports Rhino.Geometry
Imports Rhino.Input
Imports Rhino.Input.Custom
Imports Rhino.UI

Partial Public Class BrariRexPanel
Inherits UserControl

    Private Sub ShowOptionsDialog(sender As Object, e As EventArgs)
        ' The menu opens at a horizontal offset of 0 and a vertical offset equal to the button's
        ' height, so it appears just below the options button.
        SingletonHolder58.ShowMenu(OptionsMenuAccessor.GetMenu(Me), FormResolver.GetOptionsButton(Me), 0, ScalarConverter.GetHeight(FormResolver.GetOptionsButton(Me)))
    End Sub

    Private Sub CreateFirstLayer(sender As Object, e As EventArgs)
        ' An exception anywhere in this block ends the handler without any message, and the steps
        ' after the failing call do not run.
        Try
            ' Set-up runs before the layer lookup, so the lookup only happens after
            ' StateApplier.Apply has been given the instance and its document.
            If PluginCheckAlt.IsReady(SingletonHolder455.GetInstance()) = False Then
                StateApplier.Apply(SingletonHolder455.GetInstance(), ShapeLookup.GetDocument(SingletonHolder455.GetInstance()), True, True, False)
            End If

            ' FindIndex searches the document's layer table for string entry 86725, and the index
            ' it returns picks the Layer object that gets toggled.
            Dim layer As Layer = LayerIndexer.GetItem(DocumentAccess3.GetLayers(ShapeLookup.GetDocument(SingletonHolder455.GetInstance())), LayerLookup2.FindIndex(DocumentAccess3.GetLayers(ShapeLookup.GetDocument(SingletonHolder455.GetInstance())), StringTable.GetString(86725), True))

            ' The new visibility is the opposite of the current one, and the toggle is set to
            ' match. A hidden layer becomes visible and checked; a visible one becomes hidden and
            ' unchecked.
            If InstanceHolder080.IsVisible(layer) = False Then
                ObjectFlagWriter.SetVisible(layer, True)
                EnabledSetter.SetChecked(FirstLayerToggleAccessor.GetToggle(Me), True)
            Else
                ObjectFlagWriter.SetVisible(layer, False)
                EnabledSetter.SetChecked(FirstLayerToggleAccessor.GetToggle(Me), False)
            End If

            ' The views are redrawn once, after the change, so the new visibility shows at the
            ' same time as the toggle.
            SingletonHolder572.Redraw(SingletonHolder531.GetViews(ShapeLookup.GetDocument(SingletonHolder455.GetInstance())))
        Catch ex As Exception
        End Try
    End Sub

    Private Sub CreateSecondLayer(sender As Object, e As EventArgs)
        Try
            If PluginCheckAlt.IsReady(SingletonHolder455.GetInstance()) = False Then
                StateApplier.Apply(SingletonHolder455.GetInstance(), ShapeLookup.GetDocument(SingletonHolder455.GetInstance()), True, True, False)
            End If

            ' Same steps as the first layer handler, but with string entry 86581 and the second
            ' toggle.
            Dim layer As Layer = LayerIndexer.GetItem(DocumentAccess3.GetLayers(ShapeLookup.GetDocument(SingletonHolder455.GetInstance())), LayerLookup2.FindIndex(DocumentAccess3.GetLayers(ShapeLookup.GetDocument(SingletonHolder455.GetInstance())), StringTable.GetString(86581), True))

            If InstanceHolder080.IsVisible(layer) = False Then
                ObjectFlagWriter.SetVisible(layer, True)
                EnabledSetter.SetChecked(SecondLayerToggleAccessor.GetToggle(Me), True)
            Else
                ObjectFlagWriter.SetVisible(layer, False)
                EnabledSetter.SetChecked(SecondLayerToggleAccessor.GetToggle(Me), False)
            End If

            SingletonHolder572.Redraw(SingletonHolder531.GetViews(ShapeLookup.GetDocument(SingletonHolder455.GetInstance())))
        Catch ex As Exception
        End Try
    End Sub

    Private Sub CreateThirdLayer(sender As Object, e As EventArgs)
        Try
            If PluginCheckAlt.IsReady(SingletonHolder455.GetInstance()) = False Then
                StateApplier.Apply(SingletonHolder455.GetInstance(), ShapeLookup.GetDocument(SingletonHolder455.GetInstance()), True, True, False)
            End If

            ' Same steps again, with string entry 86551 and the third toggle.
            Dim layer As Layer = LayerIndexer.GetItem(DocumentAccess3.GetLayers(ShapeLookup.GetDocument(SingletonHolder455.GetInstance())), LayerLookup2.FindIndex(DocumentAccess3.GetLayers(ShapeLookup.GetDocument(SingletonHolder455.GetInstance())), StringTable.GetString(86551), True))

            If InstanceHolder080.IsVisible(layer) = False Then
                ObjectFlagWriter.SetVisible(layer, True)
                EnabledSetter.SetChecked(ThirdLayerToggleAccessor.GetToggle(Me), True)
            Else
                ObjectFlagWriter.SetVisible(layer, False)
                EnabledSetter.SetChecked(ThirdLayerToggleAccessor.GetToggle(Me), False)
            End If

            SingletonHolder572.Redraw(SingletonHolder531.GetViews(ShapeLookup.GetDocument(SingletonHolder455.GetInstance())))
        Catch ex As Exception
        End Try
    End Sub

    Private Sub ShowFirstNotice(sender As Object, e As EventArgs)
        ' Runs the text of entry 86610 through CommandPrompt2.Run, passing True just as every
        ' other notice handler does.
        CommandPrompt2.Run(StringTable.GetString(86610), True)
    End Sub

    Private Sub ShowPrintDialog(sender As Object, e As EventArgs)
        ' The print menu opens below the print button, using the same offsets as the options menu.
        SingletonHolder58.ShowMenu(PrintMenuAccessor.GetMenu(Me), PrintButtonAccessor.GetButton(Me), 0, ScalarConverter.GetHeight(PrintButtonAccessor.GetButton(Me)))
    End Sub

    Private Sub ShowSecondNotice(sender As Object, e As EventArgs)
        CommandPrompt2.Run(StringTable.GetString(86463), True)
    End Sub

    Private Sub ValidateAndNotify(sender As Object, e As EventArgs)
        ' Validate runs before the command so that any edit still pending in the focused child
        ' control is committed before the command text is sent.
        Me.Validate()
        CommandPrompt2.Run(StringTable.GetString(86426), True)
    End Sub

    Private Sub ShowThirdNotice(sender As Object, e As EventArgs)
        CommandPrompt2.Run(StringTable.GetString(86522), True)
    End Sub

    Private Sub ShowFourthNotice(sender As Object, e As EventArgs)
        CommandPrompt2.Run(StringTable.GetString(86466), True)
    End Sub

    Private Sub ShowFifthNotice(sender As Object, e As EventArgs)
        CommandPrompt2.Run(StringTable.GetString(86307), True)
    End Sub

    Private Sub ShowSixthNotice(sender As Object, e As EventArgs)
        CommandPrompt2.Run(StringTable.GetString(86286), True)
    End Sub

    Private Sub ValidateLayerSelection(sender As Object, e As EventArgs)
        ' The checks run in a fixed order: readiness first, then the target, then the stored
        ' value. Each early exit shows a box with the same caption, entry 86364.
        If PluginCheckAlt.IsReady(SingletonHolder455.GetInstance()) = False Then
            SingletonHolder478.Show(StringTable.GetString(86368), MsgBoxStyle.OkOnly, StringTable.GetString(86364))
            ' If the plugin is not ready, the toggle is cleared before returning, so nothing
            ' further runs.
            EnabledSetter.SetChecked(PanelReader.GetToggle(Me), False)
            Return
        End If

        ' When the last's credit is already used, the user is told, the box stays ticked and the
        ' handler stops before the stored value is looked at.
        If ObjectTypeChecks.IsMissing(SingletonHolder456.GetTarget(SingletonHolder455.GetInstance())) Then
            SingletonHolder478.Show(StringTable.GetString(86189), MsgBoxStyle.OkOnly, StringTable.GetString(86364))
            EnabledSetter.SetChecked(PanelReader.GetToggle(Me), True)
            Return
        End If

        ' The remaining count is read and bound to the label only when a credit could be used.
        ' Otherwise the toggle is cleared and a message is shown instead.
        If PathChecks.Exists(StringTable.GetString(86117)) Then
            ' The target is shown first, then the chart is bound to the integer form of the value
            ' read under key 86117, the same key whose presence was just confirmed.
            ViewSetter.Show(SingletonHolder456.GetTarget(SingletonHolder455.GetInstance()), True)
            ChartBinder.Bind(ChartAccess.GetChart(SingletonHolder455.GetInstance().m_UserControl), IntFormatter.ToInteger(ValueReader.Read(StringTable.GetString(86117))))
        Else
            EnabledSetter.SetChecked(PanelReader.GetToggle(Me), False)
            SingletonHolder478.Show(StringTable.GetString(86132), MsgBoxStyle.OkOnly, StringTable.GetString(86364))
        End If
    End Sub

    ''' <summary>
    ''' This handler has an empty body, so any control wired to it does nothing when clicked.
    ''' </summary>
    Private Sub OnNoOpClick(sender As Object, e As EventArgs)
    End Sub

End Class
