' Members of MainForm that files of the first commit call and that no file declares (DESIGN.md, "Members that exist nowhere").
Partial Friend NotInheritable Class MainForm
    ' No file attaches the form's handlers; they go on the controls they
    ' read when the form loads (after RunDocumentCommand has filled it). The build button takes
    ' the form back into the design (BuildDocument); each entry box gives its value to the last
    ' when it is left (OnInputChanged01-19); the other buttons run the grid, snap, align and
    ' script handlers in the order the buttons are made; the first list fills the other two, which
    ' give the last its size and width (MainForm.RefreshChartSeries).
    Protected Overrides Sub OnLoad(e As EventArgs)
        MyBase.OnLoad(e)
        AddHandler _button1.Click, Sub(sender, args) BuildDocument()
        AddHandler _button2.Click, AddressOf ApplyGridButton_Click
        AddHandler _button3.Click, AddressOf SnapWidthButton_Click
        AddHandler _button4.Click, AddressOf AlignButton_Click
        AddHandler _button5.Click, AddressOf ScriptButton1_Click
        AddHandler _button6.Click, AddressOf ScriptButton2_Click
        AddHandler _button7.Click, AddressOf ScriptButton3_Click
        AddHandler _button8.Click, AddressOf ScriptButton4_Click
        AddHandler _button9.Click, AddressOf ScriptButton5_Click
        AddHandler _comboBox1.SelectedIndexChanged, AddressOf RefreshChartSeries
        AddHandler _cacheLevelCombo.SelectedIndexChanged, AddressOf ApplyPlotValues
        AddHandler _comboBox3.SelectedIndexChanged, AddressOf ApplyPlotValues
        AddHandler FirstChartBinder.GetControl(Me).Leave, AddressOf OnInputChanged01
        AddHandler SecondChartBinder.GetControl(Me).Leave, AddressOf OnInputChanged02
        AddHandler ShapeOffsetBinder.GetControl(Me).Leave, AddressOf OnInputChanged03
        AddHandler InputFieldAccessor04.GetControl(Me).Leave, AddressOf OnInputChanged04
        AddHandler FourthChartBinder.GetControl(Me).Leave, AddressOf OnInputChanged05
        AddHandler InputFieldAccessor06.GetControl(Me).Leave, AddressOf OnInputChanged06
        AddHandler InputFieldAccessor07.GetControl(Me).Leave, AddressOf OnInputChanged07
        AddHandler InputFieldAccessor08.GetControl(Me).Leave, AddressOf OnInputChanged08
        AddHandler InputFieldAccessor09.GetControl(Me).Leave, AddressOf OnInputChanged09
        AddHandler InputFieldAccessor10.GetControl(Me).Leave, AddressOf OnInputChanged10
        AddHandler InputFieldAccessor11.GetControl(Me).Leave, AddressOf OnInputChanged11
        AddHandler InputFieldAccessor12.GetControl(Me).Leave, AddressOf OnInputChanged12
        AddHandler InputFieldAccessor13.GetControl(Me).Leave, AddressOf OnInputChanged13
        AddHandler InputFieldAccessor14.GetControl(Me).Leave, AddressOf OnInputChanged14
        AddHandler InputFieldAccessor15.GetControl(Me).Leave, AddressOf OnInputChanged15
        AddHandler InputFieldAccessor16.GetControl(Me).Leave, AddressOf OnInputChanged16
        AddHandler ParentHandleProvider.GetControl(Me).Leave, AddressOf OnInputChanged17
        AddHandler InputFieldAccessor18.GetControl(Me).Leave, AddressOf OnInputChanged18
        AddHandler InputFieldAccessor19.GetControl(Me).Leave, AddressOf OnInputChanged19
    End Sub
End Class
