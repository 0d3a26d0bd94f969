Imports System.Windows.Forms

Namespace BrariRex

' The imported foot's measures and the panel's and measurement window's fields, as ImportFoot reads
' and fills them. They are the command's own: the edit-curve command's proxies of the same names
' (FootMeasure02-20, root namespace) would otherwise be hidden by a module of this namespace.
Partial Public Class ImportFoot
    ''' <summary>
    ''' Each FootMeasure function returns one property of the given Foot as it is, with no rounding
    ''' or formatting here; ImportFootSteps has RoundValue, RoundWhole and FormatValue for that. The
    ''' number is the only link between a measure and its slot, so swapping two bodies moves values
    ''' between fields without any compile error.
    ''' </summary>
    Private Shared Function FootMeasure01(foot As Foot) As Double
        Return foot.Length
    End Function
    ''' <summary>
    ''' The pairing does not follow the order of the Foot names: 02 is Width, while the ball width
    ''' only comes at 13 and its perpendicular variant at 14.
    ''' </summary>
    Private Shared Function FootMeasure02(foot As Foot) As Double
        Return foot.Width
    End Function
    Private Shared Function FootMeasure03(foot As Foot) As Double
        Return foot.BallGirth
    End Function
    ''' <summary>
    ''' HeelWidth sits at 04, apart from the two heel girths at 10 and 11; keep these three distinct
    ''' when renumbering.
    ''' </summary>
    Private Shared Function FootMeasure04(foot As Foot) As Double
        Return foot.HeelWidth
    End Function
    Private Shared Function FootMeasure05(foot As Foot) As Double
        Return foot.InstepGirth
    End Function
    Private Shared Function FootMeasure06(foot As Foot) As Double
        Return foot.ForeFootInversion
    End Function
    Private Shared Function FootMeasure07(foot As Foot) As Double
        Return foot.ArchLength
    End Function
    Private Shared Function FootMeasure08(foot As Foot) As Double
        Return foot.ToeSpring
    End Function
    Private Shared Function FootMeasure09(foot As Foot) As Double
        Return foot.AnkleGirth
    End Function
    Private Shared Function FootMeasure10(foot As Foot) As Double
        Return foot.LongHeelGirth
    End Function
    Private Shared Function FootMeasure11(foot As Foot) As Double
        Return foot.ShortHeelGirth
    End Function
    ''' <summary>
    ''' Measure 12 reads AverageMalleolusHeight as a single Foot property, and no averaging happens
    ''' in this function.
    ''' </summary>
    Private Shared Function FootMeasure12(foot As Foot) As Double
        Return foot.AverageMalleolusHeight
    End Function
    Private Shared Function FootMeasure13(foot As Foot) As Double
        Return foot.BallWidth
    End Function
    Private Shared Function FootMeasure14(foot As Foot) As Double
        Return foot.BallWidthPerp
    End Function
    ''' <summary>
    ''' Measure 15 is a ratio rather than a length, yet it has the same Double signature as its
    ''' neighbours, so nothing here tells a caller to round or format it differently.
    ''' </summary>
    Private Shared Function FootMeasure15(foot As Foot) As Double
        Return foot.BallLineRatio
    End Function
    Private Shared Function FootMeasure16(foot As Foot) As Double
        Return foot.ArchWidth
    End Function
    Private Shared Function FootMeasure17(foot As Foot) As Double
        Return foot.RearFootInversion
    End Function
    Private Shared Function FootMeasure18(foot As Foot) As Double
        Return foot.HeelAxisAngle
    End Function
    Private Shared Function FootMeasure19(foot As Foot) As Double
        Return foot.BallLineAngle
    End Function
    ''' <summary>
    ''' WaistGirth closes the list at 20, and there is no FootMeasure21. This matches the twenty
    ''' ValueBoxes of the measurement window reached by MeasureField01 to MeasureField20.
    ''' </summary>
    Private Shared Function FootMeasure20(foot As Foot) As Double
        Return foot.WaistGirth
    End Function
    ''' <summary>
    ''' MeasureField numbers equal the window's box numbers, 01 to 20, so MeasureField07 gives
    ''' ValueBox7. Each result is typed as Control, the type that CorrectScriptInitializer in
    ''' ImportFootSteps takes to set a field's Text, so callers do not see the concrete box type.
    ''' </summary>
    Private Shared Function MeasureField01(form As FootMeasurementForm) As Control
        Return form.ValueBox1
    End Function
    Private Shared Function MeasureField02(form As FootMeasurementForm) As Control
        Return form.ValueBox2
    End Function
    Private Shared Function MeasureField03(form As FootMeasurementForm) As Control
        Return form.ValueBox3
    End Function
    Private Shared Function MeasureField04(form As FootMeasurementForm) As Control
        Return form.ValueBox4
    End Function
    Private Shared Function MeasureField05(form As FootMeasurementForm) As Control
        Return form.ValueBox5
    End Function
    Private Shared Function MeasureField06(form As FootMeasurementForm) As Control
        Return form.ValueBox6
    End Function
    Private Shared Function MeasureField07(form As FootMeasurementForm) As Control
        Return form.ValueBox7
    End Function
    Private Shared Function MeasureField08(form As FootMeasurementForm) As Control
        Return form.ValueBox8
    End Function
    Private Shared Function MeasureField09(form As FootMeasurementForm) As Control
        Return form.ValueBox9
    End Function
    Private Shared Function MeasureField10(form As FootMeasurementForm) As Control
        Return form.ValueBox10
    End Function
    Private Shared Function MeasureField11(form As FootMeasurementForm) As Control
        Return form.ValueBox11
    End Function
    Private Shared Function MeasureField12(form As FootMeasurementForm) As Control
        Return form.ValueBox12
    End Function
    Private Shared Function MeasureField13(form As FootMeasurementForm) As Control
        Return form.ValueBox13
    End Function
    Private Shared Function MeasureField14(form As FootMeasurementForm) As Control
        Return form.ValueBox14
    End Function
    Private Shared Function MeasureField15(form As FootMeasurementForm) As Control
        Return form.ValueBox15
    End Function
    Private Shared Function MeasureField16(form As FootMeasurementForm) As Control
        Return form.ValueBox16
    End Function
    Private Shared Function MeasureField17(form As FootMeasurementForm) As Control
        Return form.ValueBox17
    End Function
    Private Shared Function MeasureField18(form As FootMeasurementForm) As Control
        Return form.ValueBox18
    End Function
    Private Shared Function MeasureField19(form As FootMeasurementForm) As Control
        Return form.ValueBox19
    End Function
    Private Shared Function MeasureField20(form As FootMeasurementForm) As Control
        Return form.ValueBox20
    End Function
    ''' <summary>
    ''' PanelField numbers are offset by 14 from the panel's box numbers: PanelField01 is ValueBox15
    ''' and PanelField12 is ValueBox26. The panel's boxes below 15 and above 26 cannot be reached
    ''' through these functions.
    ''' </summary>
    Private Shared Function PanelField01(panel As BrariRexPanel) As Control
        Return panel.ValueBox15
    End Function
    Private Shared Function PanelField02(panel As BrariRexPanel) As Control
        Return panel.ValueBox16
    End Function
    Private Shared Function PanelField03(panel As BrariRexPanel) As Control
        Return panel.ValueBox17
    End Function
    Private Shared Function PanelField04(panel As BrariRexPanel) As Control
        Return panel.ValueBox18
    End Function
    Private Shared Function PanelField05(panel As BrariRexPanel) As Control
        Return panel.ValueBox19
    End Function
    Private Shared Function PanelField06(panel As BrariRexPanel) As Control
        Return panel.ValueBox20
    End Function
    ''' <summary>
    ''' With that offset, PanelField07 gives ValueBox21; a further PanelField13 would follow the
    ''' pattern only if it returned ValueBox27.
    ''' </summary>
    Private Shared Function PanelField07(panel As BrariRexPanel) As Control
        Return panel.ValueBox21
    End Function
    Private Shared Function PanelField08(panel As BrariRexPanel) As Control
        Return panel.ValueBox22
    End Function
    Private Shared Function PanelField09(panel As BrariRexPanel) As Control
        Return panel.ValueBox23
    End Function
    Private Shared Function PanelField10(panel As BrariRexPanel) As Control
        Return panel.ValueBox24
    End Function
    Private Shared Function PanelField11(panel As BrariRexPanel) As Control
        Return panel.ValueBox25
    End Function
    Private Shared Function PanelField12(panel As BrariRexPanel) As Control
        Return panel.ValueBox26
    End Function
    ''' <summary>
    ''' The option order is rotated against the button numbers: option 1 is ChoiceRadio4, and
    ''' options 2, 3 and 4 are ChoiceRadio1, 2 and 3. Each is returned as RadioButton, the type that
    ''' SetChecked in ImportFootSteps takes.
    ''' </summary>
    Private Shared Function MeasureOption1(form As FootMeasurementForm) As RadioButton
        Return form.ChoiceRadio4
    End Function
    Private Shared Function MeasureOption2(form As FootMeasurementForm) As RadioButton
        Return form.ChoiceRadio1
    End Function
    Private Shared Function MeasureOption3(form As FootMeasurementForm) As RadioButton
        Return form.ChoiceRadio2
    End Function
    ''' <summary>
    ''' Option 4 gives ChoiceRadio3, not ChoiceRadio4, which belongs to option 1.
    ''' </summary>
    Private Shared Function MeasureOption4(form As FootMeasurementForm) As RadioButton
        Return form.ChoiceRadio3
    End Function
End Class

End Namespace
