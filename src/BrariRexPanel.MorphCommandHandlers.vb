Partial Public Class BrariRexPanel
    Inherits UserControl

    ''' <summary>
    ''' Handler for morph option one. It reads the checkbox and passes its state to the option's
    ''' setter for the plug-in's morph target. Any exception from reading or applying is caught
    ''' and dropped, so it never reaches the event caller and the user sees no message.
    ''' </summary>
    Private Sub RunMorphCommandOne(sender As Object, e As EventArgs)
        Try
            ' Both branches call the same setter on the same target and differ only in the
            ' flag.
            If CheckedStateHelper.IsChecked(MorphOptionOneControl.GetCheckBox(Me)) Then
                MorphOptionOneSetter.Apply(SingletonHolder476.GetMorphTarget(SingletonHolder455.GetPlugIn()), True)
            Else
                MorphOptionOneSetter.Apply(SingletonHolder476.GetMorphTarget(SingletonHolder455.GetPlugIn()), False)
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub RunMorphCommandTwo(sender As Object, e As EventArgs)
        Try
            If CheckedStateHelper.IsChecked(MorphOptionTwoControl.GetCheckBox(Me)) Then
                MorphOptionTwoSetter.Apply(SingletonHolder476.GetMorphTarget(SingletonHolder455.GetPlugIn()), True)
            Else
                MorphOptionTwoSetter.Apply(SingletonHolder476.GetMorphTarget(SingletonHolder455.GetPlugIn()), False)
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub RunMorphCommandThree(sender As Object, e As EventArgs)
        Try
            If CheckedStateHelper.IsChecked(MorphOptionThreeControl.GetCheckBox(Me)) Then
                MorphOptionThreeSetter.Apply(SingletonHolder476.GetMorphTarget(SingletonHolder455.GetPlugIn()), True)
            Else
                MorphOptionThreeSetter.Apply(SingletonHolder476.GetMorphTarget(SingletonHolder455.GetPlugIn()), False)
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub RunMorphCommandFour(sender As Object, e As EventArgs)
        Try
            If CheckedStateHelper.IsChecked(MorphOptionFourControl.GetCheckBox(Me)) Then
                MorphOptionFourSetter.Apply(SingletonHolder476.GetMorphTarget(SingletonHolder455.GetPlugIn()), True)
            Else
                MorphOptionFourSetter.Apply(SingletonHolder476.GetMorphTarget(SingletonHolder455.GetPlugIn()), False)
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub RunMorphCommandFive(sender As Object, e As EventArgs)
        Try
            If CheckedStateHelper.IsChecked(MorphOptionFiveControl.GetCheckBox(Me)) Then
                MorphOptionFiveSetter.Apply(SingletonHolder476.GetMorphTarget(SingletonHolder455.GetPlugIn()), True)
            Else
                MorphOptionFiveSetter.Apply(SingletonHolder476.GetMorphTarget(SingletonHolder455.GetPlugIn()), False)
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub RunMorphCommandSix(sender As Object, e As EventArgs)
        Try
            If CheckedStateHelper.IsChecked(MorphOptionSixControl.GetCheckBox(Me)) Then
                MorphOptionSixSetter.Apply(SingletonHolder476.GetMorphTarget(SingletonHolder455.GetPlugIn()), True)
            Else
                MorphOptionSixSetter.Apply(SingletonHolder476.GetMorphTarget(SingletonHolder455.GetPlugIn()), False)
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub ToggleShoemakerPanel(sender As Object, e As EventArgs)
        ' When the workspace is not active, this click only activates it and returns. The
        ' refresh, panel and message run only on a later click, once it is active.
        If Not SingletonHolder471.IsActive(SingletonHolder455.GetPlugIn()) Then
            SingletonHolder472.Activate(SingletonHolder455.GetPlugIn())
            Return
        End If
        ' The state is applied only when the plug-in is not ready, and always before the panel
        ' is shown.
        If Not PluginCheckAlt.IsReady(SingletonHolder455.GetPlugIn()) Then
            StateApplier.Apply(SingletonHolder455.GetPlugIn(), ShapeLookup.GetShape(SingletonHolder455.GetPlugIn()), True, True, False)
        End If
        SingletonHolder473.SetEnabled(SingletonHolder455.GetPlugIn(), False)
        SingletonHolder475.SetVisible(SingletonHolder474.GetHost(SingletonHolder455.GetPlugIn().m_UserControl), True)
        ' The report and the message box use the same string ID here. The Alt handler uses
        ' different IDs for each.
        ErrorReporter.Report(SingletonHolder476.GetMorphTarget(SingletonHolder455.GetPlugIn()), StringTable.GetString(88102))
        MessageBoxer.Show(FormResolver.GetOwner(Me), StringTable.GetString(88102))
        ' The script runs only when the resolved control is unchecked.
        If Not ControlChecker.IsChecked(HandleResolver.GetControl(Me)) Then
            CommandPrompt2.RunScript(StringTable.GetString(88126), False)
        End If
    End Sub

    ''' <summary>
    ''' This follows the same steps in the same order as ToggleShoemakerPanel. Only the string
    ''' IDs for the report, message and script differ.
    ''' </summary>
    Private Sub ToggleShoemakerPanelAlt(sender As Object, e As EventArgs)
        If Not SingletonHolder471.IsActive(SingletonHolder455.GetPlugIn()) Then
            SingletonHolder472.Activate(SingletonHolder455.GetPlugIn())
            Return
        End If
        If Not PluginCheckAlt.IsReady(SingletonHolder455.GetPlugIn()) Then
            StateApplier.Apply(SingletonHolder455.GetPlugIn(), ShapeLookup.GetShape(SingletonHolder455.GetPlugIn()), True, True, False)
        End If
        SingletonHolder473.SetEnabled(SingletonHolder455.GetPlugIn(), False)
        SingletonHolder475.SetVisible(SingletonHolder474.GetHost(SingletonHolder455.GetPlugIn().m_UserControl), True)
        ErrorReporter.Report(SingletonHolder476.GetMorphTarget(SingletonHolder455.GetPlugIn()), StringTable.GetString(87895))
        MessageBoxer.Show(FormResolver.GetOwner(Me), StringTable.GetString(87614))
        If Not ControlChecker.IsChecked(HandleResolver.GetControl(Me)) Then
            CommandPrompt2.RunScript(StringTable.GetString(87573), False)
        End If
    End Sub

End Class
