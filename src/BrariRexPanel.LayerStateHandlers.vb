' Event handlers and helpers for the panel's layer and display state. UpdateLayerVisibility reads
' four transparency trackbars, writes the results into the current document settings and the
' preview conduit, sets the matching layers visible or hidden, then redraws; the SyncPanelState
' handlers only forward to it. ApplyDisplayMode locks the plugin and disables btnDisplayMode, and
' both morph-layer handlers undo that and refresh the clipping planes. Most other handlers run a
' scripted command through RhinoApp.RunScript, some after clearing the preview. A shared method
' enables or disables a fixed set of panel controls together.
Imports Rhino
Imports BrariRex.BrariRex

Partial Public Class BrariRexPanel
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' This does the same work as ResetMorphLayerState. It clears the morph flag, enables
    ''' btnDisplayMode again and updates the clipping planes.
    ''' </summary>
    Private Sub ApplyMorphLayerState(sender As Object, e As EventArgs)
        BrariRexPlugIn.Instance.IsLocked = False
        btnDisplayMode.Enabled = True
        UpdateClippingPlanes()
    End Sub

    ''' <summary>
    ''' Reverses the lock and the disabled btnDisplayMode left by ApplyDisplayMode.
    ''' </summary>
    Private Sub ResetMorphLayerState(sender As Object, e As EventArgs)
        BrariRexPlugIn.Instance.IsLocked = False
        btnDisplayMode.Enabled = True
        UpdateClippingPlanes()
    End Sub

    ''' <summary>
    ''' Handles the four layer groups in a fixed order and redraws the views once at the end, not
    ''' after each group.
    ''' </summary>
    Public Sub UpdateLayerVisibility()
        Dim fullLastHidden As Boolean
        Dim insertHidden As Boolean
        Dim componentHidden As Boolean
        Dim lastHidden As Boolean
        ' With no document settings, the method leaves every layer and conduit value as it was.
        If BrariRexPlugIn.Instance.CurrentDocumentSettings Is Nothing Then Exit Sub
        ' An exception partway through leaves the earlier groups updated and the later ones
        ' untouched, and skips the redraw.
        Try
            'Full Last
            BrariRexPlugIn.Instance.CurrentDocumentSettings.FootTransparency = DataTables.GetDouble(21) - trkTransparencyFullLast.Value / DataTables.GetDouble(0)
            ' With the slider at zero the subtracted term is exactly zero, so the equality holds
            ' and the layer is hidden; any other slider value keeps it shown.
            fullLastHidden = BrariRexPlugIn.Instance.CurrentDocumentSettings.FootTransparency = DataTables.GetDouble(21)
            If fullLastHidden Then
                BrariRexPlugIn.Instance.CurrentDocumentSettings.LayerFoot.IsVisible = False
            Else
                BrariRexPlugIn.Instance.CurrentDocumentSettings.LayerFoot.IsVisible = True
            End If

            'Insert
            BrariRexPlugIn.Instance.CurrentDocumentSettings.InsertTransparency = DataTables.GetDouble(21) - trkTransparencyInsert.Value / DataTables.GetDouble(0)
            ' The insert, component and last values are also copied to the preview conduit; the
            ' full-last value goes only to the document settings.
            PreviewModule.PreviewConduit.TransparencyInsert = BrariRexPlugIn.Instance.CurrentDocumentSettings.InsertTransparency
            insertHidden = BrariRexPlugIn.Instance.CurrentDocumentSettings.InsertTransparency = DataTables.GetDouble(21)
            If insertHidden Then
                BrariRexPlugIn.Instance.CurrentDocumentSettings.LayerInsert.IsVisible = False
            Else
                BrariRexPlugIn.Instance.CurrentDocumentSettings.LayerInsert.IsVisible = True
            End If

            'Component
            BrariRexPlugIn.Instance.CurrentDocumentSettings.ComponentTransparency = DataTables.GetDouble(21) - trkTransparencyComponent.Value / DataTables.GetDouble(0)
            PreviewModule.PreviewConduit.TransparencyComponent = BrariRexPlugIn.Instance.CurrentDocumentSettings.ComponentTransparency
            componentHidden = BrariRexPlugIn.Instance.CurrentDocumentSettings.ComponentTransparency = DataTables.GetDouble(21)
            If componentHidden Then
                ' The component slider controls LayerBottom.
                BrariRexPlugIn.Instance.CurrentDocumentSettings.LayerBottom.IsVisible = False
            Else
                BrariRexPlugIn.Instance.CurrentDocumentSettings.LayerBottom.IsVisible = True
            End If

            'Last
            BrariRexPlugIn.Instance.CurrentDocumentSettings.LastTransparency = DataTables.GetDouble(21) - trkTransparencyLast.Value / DataTables.GetDouble(0)
            PreviewModule.PreviewConduit.TransparencyLast = BrariRexPlugIn.Instance.CurrentDocumentSettings.LastTransparency
            lastHidden = BrariRexPlugIn.Instance.CurrentDocumentSettings.LastTransparency = DataTables.GetDouble(21)
            If lastHidden Then
                BrariRexPlugIn.Instance.CurrentDocumentSettings.LayerLast.IsVisible = False
            Else
                BrariRexPlugIn.Instance.CurrentDocumentSettings.LayerLast.IsVisible = True
            End If

            ' A single redraw covers every visibility change made above.
            BrariRexPlugIn.Instance.Doc.Views.Redraw()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub ApplyDisplayMode(sender As Object, e As EventArgs)
        PreviewModule.PreviewConduit.Enabled = True
        chkDisplayMode.Checked = True
        BrariRexPlugIn.Instance.CurrentDocumentSettings.CurrentlyEditing = False
        ' The false echo argument keeps this script out of the command-line history, unlike the
        ' other handlers, which pass true.
        RhinoApp.RunScript(StringTable.sus(88669), False)
        ' The lock and the disabled button stay in place until ApplyMorphLayerState or
        ' ResetMorphLayerState runs.
        BrariRexPlugIn.Instance.IsLocked = True
        btnDisplayMode.Enabled = False
    End Sub

    ''' <summary>
    ''' Shared, so it can be called without a panel reference; it acts on whichever panel the plugin
    ''' holds in m_UserControl.
    ''' </summary>
    Public Shared Sub SidePanelButtonEnableStatusChange(ByVal ButtonsOn As Boolean)
        Dim pnl As BrariRexPanel = BrariRexPlugIn.Instance.m_UserControl
        ' Every listed control receives the same flag. btnDisplayMode is not in the list, so its
        ' state from ApplyDisplayMode is left alone.
        With pnl
            .btnShoemaker.Enabled = ButtonsOn
            .btnScan.Enabled = ButtonsOn
            .btnInsert.Enabled = ButtonsOn
            .TransitionPlanesCheckBox.Enabled = ButtonsOn
            .GridModeFavoritesCheckBox.Enabled = ButtonsOn
            .btnShoemakerLayer.Enabled = ButtonsOn
            .btnDefaultShoeMaker.Enabled = ButtonsOn
            .btnScanLayer.Enabled = ButtonsOn
            .btnInsertLayer.Enabled = ButtonsOn
            .ComponentLayerButton.Enabled = ButtonsOn
            .btnTransferLastdeltaX.Enabled = ButtonsOn
            .btnTransferLastToInsert.Enabled = ButtonsOn
            .btnLengthShoe.Enabled = ButtonsOn
            .chkDisplayMode.Enabled = ButtonsOn
            .btnSectionMode.Enabled = ButtonsOn
            .btnToggleBrowser.Enabled = ButtonsOn
            .chkBrowser.Enabled = ButtonsOn
            .favoriteListLabel.Enabled = ButtonsOn
            .favoriteListComboBox.Enabled = ButtonsOn
            .chkPreviewFlag.Enabled = ButtonsOn
            .cbLayerFullLast1_Favorites.Enabled = ButtonsOn
            .cbLayerComponent_Favorites.Enabled = ButtonsOn
            .cbLayerInsert_Favorites.Enabled = ButtonsOn
            .GroupSelectFavorites.Enabled = ButtonsOn
            .cbLayerLastFavorites.Enabled = ButtonsOn
            .SelectPointsButton.Enabled = ButtonsOn
            .btnResetMorph.Enabled = ButtonsOn
            .trkTransparencyLast.Enabled = ButtonsOn
            .trkTransparencyComponent.Enabled = ButtonsOn
            .trkTransparencyInsert.Enabled = ButtonsOn
            .trkTransparencyFullLast.Enabled = ButtonsOn
        End With
    End Sub

    Private Sub ShutdownPreviewTools(sender As Object, e As EventArgs)
        ' The preview is cleared before the script runs.
        PreviewModule.PreviewConduit.ClearPreview()
        RhinoApp.RunScript(StringTable.sus(88554), True)
    End Sub

    ''' <summary>
    ''' This handler and the other numbered notification handlers each run one StringTable script
    ''' with echo on and touch no panel or document state.
    ''' </summary>
    Private Sub RaiseNotificationOne(sender As Object, e As EventArgs)
        RhinoApp.RunScript(StringTable.sus(88522), True)
    End Sub

    Private Sub RaiseNotificationTwo(sender As Object, e As EventArgs)
        RhinoApp.RunScript(StringTable.sus(88354), True)
    End Sub

    Private Sub RaiseNotificationThree(sender As Object, e As EventArgs)
        RhinoApp.RunScript(StringTable.sus(88334), True)
    End Sub

    Private Sub ApplyMorphSettings(sender As Object, e As EventArgs)
        ' The preview is cleared before the script runs.
        PreviewModule.PreviewConduit.ClearPreview()
        ' Same clear-then-run order as ShutdownPreviewTools, with a different script.
        RhinoApp.RunScript(StringTable.sus(88431), True)
    End Sub

    Private Sub RaiseNotificationFour(sender As Object, e As EventArgs)
        RhinoApp.RunScript(StringTable.sus(88401), True)
    End Sub

    Private Sub RaiseNotificationFive(sender As Object, e As EventArgs)
        RhinoApp.RunScript(StringTable.sus(88291), True)
    End Sub

    Private Sub RaiseNotificationSix(sender As Object, e As EventArgs)
        RhinoApp.RunScript(StringTable.sus(88318), True)
    End Sub

    ''' <summary>
    ''' Only refreshes the clipping planes; unlike the morph-layer handlers it leaves IsLocked and
    ''' btnDisplayMode unchanged.
    ''' </summary>
    Private Sub ResetPanelState(sender As Object, e As EventArgs)
        UpdateClippingPlanes()
    End Sub

    ''' <summary>
    ''' SyncPanelStateA to D share this body, so any of them recomputes all four layers, not just
    ''' one.
    ''' </summary>
    Private Sub SyncPanelStateA(sender As Object, e As EventArgs)
        UpdateLayerVisibility()
    End Sub

    Private Sub SyncPanelStateB(sender As Object, e As EventArgs)
        UpdateLayerVisibility()
    End Sub

    Private Sub SyncPanelStateC(sender As Object, e As EventArgs)
        UpdateLayerVisibility()
    End Sub

    Private Sub SyncPanelStateD(sender As Object, e As EventArgs)
        UpdateLayerVisibility()
    End Sub

    Private Sub ApplyPreviewFlag(sender As Object, e As EventArgs)
        Try
            ' If CurrentDocumentSettings is Nothing, the exception is swallowed and the checkbox
            ' state is not applied.
            Dim isChecked As Boolean = chkPreviewFlag.Checked
            ' Only the UsingConduits setting follows the checkbox; PreviewConduit.Enabled is not
            ' changed here.
            If isChecked Then
                BrariRexPlugIn.Instance.CurrentDocumentSettings.UsingConduits = True
            Else
                BrariRexPlugIn.Instance.CurrentDocumentSettings.UsingConduits = False
            End If
        Catch ex As Exception
        End Try
    End Sub

End Class
