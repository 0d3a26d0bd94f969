' Members of OptionsForm that no file declares (DESIGN.md, "Members that exist nowhere").
Partial Public Class OptionsForm

    ' Options pages: the handlers of OptionsForm.RefreshControlStates to .6 carry no Handles clause; they
    ' are attached here, before the form loads. The stored settings fill the controls each time
    ' a page is chosen (on Load they would stop the dialog from opening while the profile key of
    ' the hidden string table is empty, as PersistentSettings has no entry under it); the
    ' closing button applies them; the four other buttons run the page commands; each box's
    ' handler follows a user's click on the box it reads (a click, not a programmatic change, so
    ' filling the boxes on Load starts none of them).
    Protected Overrides Sub OnLoad(e As EventArgs)
        AddHandler TabControl1.SelectedIndexChanged, AddressOf RefreshControlStates
        AddHandler ocancel.Click, AddressOf ApplySettings
        AddHandler FirstButton.Click, AddressOf OnEnableCacheClick
        AddHandler SecondButton.Click, AddressOf OnClearCacheClick
        AddHandler ThirdButton.Click, AddressOf OnOpenCacheFolderClick
        AddHandler FourthButton.Click, AddressOf OnOpenLogFileClick
        AddHandler FormControlLocator2.Locate(Me).Click, AddressOf OnSavePageOptionsClick
        AddHandler ControlLocatorB.Locate(Me).Click, AddressOf OnCheckUpdatesClick
        AddHandler ControlLocatorD.Locate(Me).Click, AddressOf OnResetCacheClick
        AddHandler ControlLocatorE.Locate(Me).Click, AddressOf OnCloseOptionsClick
        AddHandler ControlLocatorE.Locate(Me).Click, AddressOf ToggleDependentCheckBoxes
        AddHandler ControlLocatorF.Locate(Me).Click, AddressOf SyncCheckBoxState
        AddHandler ControlLocatorC.Locate(Me).Click, AddressOf SetControlsEnabledState
        AddHandler ControlLocatorC.Locate(Me).Click, AddressOf ConfirmAndApplyChecks
        AddHandler ControlLocatorG.Locate(Me).Click, AddressOf ApplyOptionChanges
        AddHandler ControlLocatorH.GetControl(Me).Click, AddressOf EnableOptionCheckBoxes
        AddHandler ControlLocatorQ.GetControl(Me).Click, AddressOf UpdateDisplayOptions
        AddHandler ControlLocatorS.GetControl(Me).Click, AddressOf UpdateDimensionValues
        AddHandler ControlLocatorT.GetControl(Me).Click, AddressOf ProcessSelectedItem
        AddHandler TabPage1.Click, AddressOf EmptyHandlerOne
        AddHandler TabPage2.Click, AddressOf EmptyHandlerTwo
        AddHandler TabPage3.Click, AddressOf EmptyHandlerThree
        AddHandler TabPage4.Click, AddressOf EmptyHandlerFour
        AddHandler SettingsTabPage.Click, AddressOf EmptyHandlerFive
        AddHandler TabControl1.Click, AddressOf EmptyHandlerSix
        MyBase.OnLoad(e)
    End Sub

End Class
