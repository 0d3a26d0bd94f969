' Derives dependent numbers on the active Last and Foot objects, and writes numbers typed into the
' form's text boxes back onto the active Last. BuildState gets the active objects from the shared
' instance returned by SingletonHolder455. For each Foot value that equals the table value at
' index 13, it fills in a default, then writes sums and scaled results onto the Last. Its steps
' must keep their order, because later ones read values set earlier. Each OnInputChanged handler
' parses one control's text into a double seeded from the Last, stores it, and may hide the form.
' BuildState writes some of the same targets, so running it afterward replaces typed values.
Partial Friend NotInheritable Class MainForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns Nothing every time, because result is never assigned, so callers get only the writes
    ''' it makes. A default is written only on an exact match with the index 13 table value, so any
    ''' Foot value that differs from it is kept as it is.
    ''' </summary>
    Friend Shared Function BuildState() As Object
        Dim result As Object = Nothing
        ' The objects are looked up again on each call, so the method works on whichever Last and
        ' Foot are active at that moment.
        Dim activeLast As Global.BrariRex.Last = SingletonHolder456.GetActiveLast(SingletonHolder455.GetInstance())
        Dim activeFoot As Global.BrariRex.Foot = SingletonHolder479.GetActiveFoot(SingletonHolder455.GetInstance())
        Dim activeInsert As Global.BrariRex.Insert = SingletonHolder457.GetActiveInsert(SingletonHolder455.GetInstance())
        ' OnInputChanged01 writes this same target, so this step overwrites what was typed into
        ' the first chart box.
        PointAdder2.SetValue(activeLast, ScaleCalculator.GetValue(activeFoot) + LastValueReader01.GetValue(activeLast))
        ' The default must be filled before the copy on the next line, or the Last would receive
        ' the index 13 value itself.
        If FootValueReader01.GetValue(activeFoot) = DataTables.GetDouble(13) Then
            FootValueWriter01.SetValue(activeFoot, DataTables.GetDouble(177))
        End If
        LastValueWriter01.SetValue(activeLast, FootValueReader01.GetValue(activeFoot))
        If FootValueReader02.GetValue(activeFoot) = DataTables.GetDouble(13) Then
            FootValueWriter02.SetValue(activeFoot, DataTables.GetDouble(161))
        End If
        LastValueWriter02.SetValue(activeLast, FootValueReader02.GetValue(activeFoot))
        ' This default is a multiple of whatever FootValueReader04 returns when this line runs.
        If FootValueReader03.GetValue(activeFoot) = DataTables.GetDouble(13) Then
            FootValueWriter03.SetValue(activeFoot, DataTables.GetDouble(178) * FootValueReader04.GetValue(activeFoot))
        End If
        ' Division binds tighter than addition, so the result is Reader03 + (Reader02 /
        ' Transform). For example, 4, 6 and a transform of 3 give 4 + 6/3 = 6. A Double division
        ' by a zero transform gives infinity or NaN rather than an exception. OnInputChanged05
        ' writes the same target.
        SingletonHolder521.SetValue(activeLast, FootValueReader03.GetValue(activeFoot) + LastValueReader02.GetValue(activeLast) / SingletonHolder520.Transform(SingletonHolder519.GetValue(activeLast)))
        ' This block reads FootValueReader03 after its possible default above, so it has to stay
        ' below that block.
        If TolerancePolicy.GetValue(activeFoot) = DataTables.GetDouble(13) Then
            FootValueWriter04.SetValue(activeFoot, FootValueReader03.GetValue(activeFoot) * DataTables.GetDouble(179))
        End If
        DocumentPropertySetter.SetValue(activeLast, TolerancePolicy.GetValue(activeFoot) + LastValueReader03.GetValue(activeLast))
        ' This default multiplies FootValueReader03 by the transform of FootValueReader01, and
        ' both may have been defaulted earlier in this method.
        If FootValueReader09.GetValue(activeFoot) = DataTables.GetDouble(13) Then
            FootValueWriter05.SetValue(activeFoot, FootValueReader03.GetValue(activeFoot) * SingletonHolder520.Transform(FootValueReader01.GetValue(activeFoot)))
        End If
        ' The defaults in this block and the next scale FootValueReader09, which is tested just
        ' above, so they see its value after that block has run.
        If FootValueReader05.GetValue(activeFoot) = DataTables.GetDouble(13) Then
            SingletonHolder01.SetValue(activeFoot, DataTables.GetDouble(180) * FootValueReader09.GetValue(activeFoot))
        End If
        If FootValueReader06.GetValue(activeFoot) = DataTables.GetDouble(13) Then
            SingletonHolder02.SetValue(activeFoot, DataTables.GetDouble(181) * FootValueReader09.GetValue(activeFoot))
        End If
        ' Only LastValueReader02 is divided by the index 1 table value, and the Foot value is
        ' added undivided. The next line follows the same pattern with FootValueReader06.
        SingletonHolder513.SetValue(activeLast, FootValueReader05.GetValue(activeFoot) + LastValueReader02.GetValue(activeLast) / DataTables.GetDouble(1))
        SingletonHolder507.SetValue(activeLast, FootValueReader06.GetValue(activeFoot) + LastValueReader02.GetValue(activeLast) / DataTables.GetDouble(1))
        If FootValueReader07.GetValue(activeFoot) = DataTables.GetDouble(13) Then
            SingletonHolder03.SetValue(activeFoot, DataTables.GetDouble(182) * ScaleCalculator.GetValue(activeFoot))
        End If
        SingletonHolder491.SetValue(activeLast, FootValueReader07.GetValue(activeFoot) + LastValueReader04.GetValue(activeLast))
        ' The expression is evaluated left to right. The scale is multiplied by the index 3 table
        ' value first, and that product is divided by the index 130 table value.
        If SingletonHolder04.GetValue(activeFoot) = DataTables.GetDouble(13) Then
            SingletonHolder05.SetValue(activeFoot, ScaleCalculator.GetValue(activeFoot) * DataTables.GetDouble(3) / DataTables.GetDouble(130))
        End If
        ' OnInputChanged06 seeds its parse from LastValueReader04. Here that value is added into
        ' this sum and into the two sums that follow.
        SingletonHolder488.SetValue(activeLast, SingletonHolder04.GetValue(activeFoot) + LastValueReader04.GetValue(activeLast))
        ' If SingletonHolder486 gives 10, the table values at 174 and 130 are 2 and 5, and
        ' LastValueReader04 gives 1, the result is 2*10/5 + 1 = 5. The next line differs only in
        ' using the index 41 table value.
        LastValueWriter04.SetValue(activeLast, DataTables.GetDouble(174) * SingletonHolder486.GetValue(activeLast) / DataTables.GetDouble(130) + LastValueReader04.GetValue(activeLast))
        LastValueWriter03.SetValue(activeLast, DataTables.GetDouble(41) * SingletonHolder486.GetValue(activeLast) / DataTables.GetDouble(130) + LastValueReader04.GetValue(activeLast))
        ' Two holders receive the identical expression. Each term is divided by the index 1 table
        ' value separately before the terms are added.
        SingletonHolder493.SetValue(activeLast, TolerancePolicy.GetValue(activeFoot) / DataTables.GetDouble(1) + LastValueReader03.GetValue(activeLast) / DataTables.GetDouble(1))
        SingletonHolder495.SetValue(activeLast, TolerancePolicy.GetValue(activeFoot) / DataTables.GetDouble(1) + LastValueReader03.GetValue(activeLast) / DataTables.GetDouble(1))
        ' OnInputChanged02 writes this same target, and OnInputChanged03 writes the target on the
        ' next line, so both typed values are replaced here.
        SingletonHolder503.SetValue(activeLast, FootValueReader04.GetValue(activeFoot) + LastValueReader06.GetValue(activeLast))
        SingletonHolder501.SetValue(activeLast, FootValueReader08.GetValue(activeFoot) + LastValueReader05.GetValue(activeLast))
        Return result
    End Function

    ''' <summary>
    ''' Seeds a double from SingletonHolder468 on the active Last, lets NumberParser.TryParse work
    ''' on it, and stores the result through PointAdder2, which BuildState also recomputes.
    ''' </summary>
    Private Sub OnInputChanged01(sender As Object, e As EventArgs)
        ' The text is read from the control that FirstChartBinder returns for this form.
        Dim str As String = ControlValueReader.ReadText(FirstChartBinder.GetControl(Me))
        Dim Dbl0 As Global.BrariRex.Last
        Dbl0 = SingletonHolder456.GetActiveLast(SingletonHolder455.GetInstance())
        ' The seed is the value passed into TryParse alongside the text.
        Dim dbla As Double = SingletonHolder468.GetValue(Dbl0)
        Dim c As Boolean = NumberParser.TryParse(str, dbla)
        ' The write happens whether parsing succeeded or not, using whatever dbla holds after the
        ' call.
        PointAdder2.SetValue(Dbl0, dbla)
        ' The parse outcome is mapped to 1 or 0 and compared with the table integer at index 0.
        ' The form is hidden only when the two differ.
        Dim keepOpen As Boolean = If(c, 1, 0) = DataTables.GetInt(0)
        If keepOpen = False Then
            SingletonHolder06.HideForm(Me)
        End If
    End Sub

    ''' <summary>
    ''' Follows the same steps as OnInputChanged01, but seeds from SingletonHolder502 and writes
    ''' SingletonHolder503. BuildState overwrites that target at its final steps.
    ''' </summary>
    Private Sub OnInputChanged02(sender As Object, e As EventArgs)
        Dim str As String = ControlValueReader.ReadText(SecondChartBinder.GetControl(Me))
        Dim Dbl0 As Global.BrariRex.Last
        Dbl0 = SingletonHolder456.GetActiveLast(SingletonHolder455.GetInstance())
        Dim dbla As Double = SingletonHolder502.GetValue(Dbl0)
        Dim c As Boolean = NumberParser.TryParse(str, dbla)
        SingletonHolder503.SetValue(Dbl0, dbla)
        Dim keepOpen As Boolean = If(c, 1, 0) = DataTables.GetInt(0)
        If keepOpen = False Then
            SingletonHolder06.HideForm(Me)
        End If
    End Sub

    ''' <summary>
    ''' Reads from the ShapeOffsetBinder control, seeds from SingletonHolder500, and writes
    ''' SingletonHolder501, which is also BuildState's last write.
    ''' </summary>
    Private Sub OnInputChanged03(sender As Object, e As EventArgs)
        Dim str As String = ControlValueReader.ReadText(ShapeOffsetBinder.GetControl(Me))
        Dim Dbl0 As Global.BrariRex.Last
        Dbl0 = SingletonHolder456.GetActiveLast(SingletonHolder455.GetInstance())
        Dim dbla As Double = SingletonHolder500.GetValue(Dbl0)
        Dim c As Boolean = NumberParser.TryParse(str, dbla)
        SingletonHolder501.SetValue(Dbl0, dbla)
        Dim keepOpen As Boolean = If(c, 1, 0) = DataTables.GetInt(0)
        If keepOpen = False Then
            SingletonHolder06.HideForm(Me)
        End If
    End Sub

    ''' <summary>
    ''' Seeds from LastValueReader07 and stores the result through LengthAdder. BuildState never
    ''' writes that target, so the typed value lasts across its calls.
    ''' </summary>
    Private Sub OnInputChanged04(sender As Object, e As EventArgs)
        Dim str As String = ControlValueReader.ReadText(InputFieldAccessor04.GetControl(Me))
        Dim Dbl0 As Global.BrariRex.Last
        Dbl0 = SingletonHolder456.GetActiveLast(SingletonHolder455.GetInstance())
        Dim dbla As Double = LastValueReader07.GetValue(Dbl0)
        Dim c As Boolean = NumberParser.TryParse(str, dbla)
        LengthAdder.SetValue(Dbl0, dbla)
        Dim keepOpen As Boolean = If(c, 1, 0) = DataTables.GetInt(0)
        If keepOpen = False Then
            SingletonHolder06.HideForm(Me)
        End If
    End Sub

    ''' <summary>
    ''' Seeds from SingletonHolder518 and writes SingletonHolder521, which BuildState recomputes
    ''' from FootValueReader03 and a transformed quotient.
    ''' </summary>
    Private Sub OnInputChanged05(sender As Object, e As EventArgs)
        Dim str As String = ControlValueReader.ReadText(FourthChartBinder.GetControl(Me))
        Dim Dbl0 As Global.BrariRex.Last
        Dbl0 = SingletonHolder456.GetActiveLast(SingletonHolder455.GetInstance())
        Dim dbla As Double = SingletonHolder518.GetValue(Dbl0)
        Dim c As Boolean = NumberParser.TryParse(str, dbla)
        SingletonHolder521.SetValue(Dbl0, dbla)
        Dim keepOpen As Boolean = If(c, 1, 0) = DataTables.GetInt(0)
        If keepOpen = False Then
            SingletonHolder06.HideForm(Me)
        End If
    End Sub

    ''' <summary>
    ''' Seeds from LastValueReader04, the value BuildState adds into several sums, and writes
    ''' through LastValueWriter05.
    ''' </summary>
    Private Sub OnInputChanged06(sender As Object, e As EventArgs)
        Dim str As String = ControlValueReader.ReadText(InputFieldAccessor06.GetControl(Me))
        Dim Dbl0 As Global.BrariRex.Last
        Dbl0 = SingletonHolder456.GetActiveLast(SingletonHolder455.GetInstance())
        Dim dbla As Double = LastValueReader04.GetValue(Dbl0)
        Dim c As Boolean = NumberParser.TryParse(str, dbla)
        LastValueWriter05.SetValue(Dbl0, dbla)
        Dim keepOpen As Boolean = If(c, 1, 0) = DataTables.GetInt(0)
        If keepOpen = False Then
            SingletonHolder06.HideForm(Me)
        End If
    End Sub

    ''' <summary>
    ''' Reads the InputFieldAccessor07 control, seeds from LastValueReader08, and writes through
    ''' LastValueWriter06.
    ''' </summary>
    Private Sub OnInputChanged07(sender As Object, e As EventArgs)
        Dim str As String = ControlValueReader.ReadText(InputFieldAccessor07.GetControl(Me))
        Dim Dbl0 As Global.BrariRex.Last
        Dbl0 = SingletonHolder456.GetActiveLast(SingletonHolder455.GetInstance())
        Dim dbla As Double = LastValueReader08.GetValue(Dbl0)
        Dim c As Boolean = NumberParser.TryParse(str, dbla)
        LastValueWriter06.SetValue(Dbl0, dbla)
        Dim keepOpen As Boolean = If(c, 1, 0) = DataTables.GetInt(0)
        If keepOpen = False Then
            SingletonHolder06.HideForm(Me)
        End If
    End Sub

    ''' <summary>
    ''' Reads the InputFieldAccessor08 control, seeds from LastValueReader09, and writes through
    ''' LastValueWriter07.
    ''' </summary>
    Private Sub OnInputChanged08(sender As Object, e As EventArgs)
        Dim str As String = ControlValueReader.ReadText(InputFieldAccessor08.GetControl(Me))
        Dim Dbl0 As Global.BrariRex.Last
        Dbl0 = SingletonHolder456.GetActiveLast(SingletonHolder455.GetInstance())
        Dim dbla As Double = LastValueReader09.GetValue(Dbl0)
        Dim c As Boolean = NumberParser.TryParse(str, dbla)
        LastValueWriter07.SetValue(Dbl0, dbla)
        Dim keepOpen As Boolean = If(c, 1, 0) = DataTables.GetInt(0)
        If keepOpen = False Then
            SingletonHolder06.HideForm(Me)
        End If
    End Sub

    ''' <summary>
    ''' Reads the InputFieldAccessor09 control, seeds from LastValueReader10, and writes through
    ''' LastValueWriter08.
    ''' </summary>
    Private Sub OnInputChanged09(sender As Object, e As EventArgs)
        Dim str As String = ControlValueReader.ReadText(InputFieldAccessor09.GetControl(Me))
        Dim Dbl0 As Global.BrariRex.Last
        Dbl0 = SingletonHolder456.GetActiveLast(SingletonHolder455.GetInstance())
        Dim dbla As Double = LastValueReader10.GetValue(Dbl0)
        Dim c As Boolean = NumberParser.TryParse(str, dbla)
        LastValueWriter08.SetValue(Dbl0, dbla)
        Dim keepOpen As Boolean = If(c, 1, 0) = DataTables.GetInt(0)
        If keepOpen = False Then
            SingletonHolder06.HideForm(Me)
        End If
    End Sub

    ''' <summary>
    ''' Reads the InputFieldAccessor10 control, seeds from LastValueReader11, and writes through
    ''' LastValueWriter09.
    ''' </summary>
    Private Sub OnInputChanged10(sender As Object, e As EventArgs)
        Dim str As String = ControlValueReader.ReadText(InputFieldAccessor10.GetControl(Me))
        Dim Dbl0 As Global.BrariRex.Last
        Dbl0 = SingletonHolder456.GetActiveLast(SingletonHolder455.GetInstance())
        Dim dbla As Double = LastValueReader11.GetValue(Dbl0)
        Dim c As Boolean = NumberParser.TryParse(str, dbla)
        LastValueWriter09.SetValue(Dbl0, dbla)
        Dim keepOpen As Boolean = If(c, 1, 0) = DataTables.GetInt(0)
        If keepOpen = False Then
            SingletonHolder06.HideForm(Me)
        End If
    End Sub

    ''' <summary>
    ''' Reads the InputFieldAccessor11 control, seeds from LastValueReader12, and writes through
    ''' LastValueWriter10.
    ''' </summary>
    Private Sub OnInputChanged11(sender As Object, e As EventArgs)
        Dim str As String = ControlValueReader.ReadText(InputFieldAccessor11.GetControl(Me))
        Dim Dbl0 As Global.BrariRex.Last
        Dbl0 = SingletonHolder456.GetActiveLast(SingletonHolder455.GetInstance())
        Dim dbla As Double = LastValueReader12.GetValue(Dbl0)
        Dim c As Boolean = NumberParser.TryParse(str, dbla)
        LastValueWriter10.SetValue(Dbl0, dbla)
        Dim keepOpen As Boolean = If(c, 1, 0) = DataTables.GetInt(0)
        If keepOpen = False Then
            SingletonHolder06.HideForm(Me)
        End If
    End Sub

    ''' <summary>
    ''' Reads the InputFieldAccessor12 control, seeds from LastValueReader13, and writes through
    ''' LastValueWriter11.
    ''' </summary>
    Private Sub OnInputChanged12(sender As Object, e As EventArgs)
        Dim str As String = ControlValueReader.ReadText(InputFieldAccessor12.GetControl(Me))
        Dim Dbl0 As Global.BrariRex.Last
        Dbl0 = SingletonHolder456.GetActiveLast(SingletonHolder455.GetInstance())
        Dim dbla As Double = LastValueReader13.GetValue(Dbl0)
        Dim c As Boolean = NumberParser.TryParse(str, dbla)
        LastValueWriter11.SetValue(Dbl0, dbla)
        Dim keepOpen As Boolean = If(c, 1, 0) = DataTables.GetInt(0)
        If keepOpen = False Then
            SingletonHolder06.HideForm(Me)
        End If
    End Sub

    ''' <summary>
    ''' Reads the InputFieldAccessor13 control, seeds from LastValueReader14, and writes through
    ''' LastValueWriter12.
    ''' </summary>
    Private Sub OnInputChanged13(sender As Object, e As EventArgs)
        Dim str As String = ControlValueReader.ReadText(InputFieldAccessor13.GetControl(Me))
        Dim Dbl0 As Global.BrariRex.Last
        Dbl0 = SingletonHolder456.GetActiveLast(SingletonHolder455.GetInstance())
        Dim dbla As Double = LastValueReader14.GetValue(Dbl0)
        Dim c As Boolean = NumberParser.TryParse(str, dbla)
        LastValueWriter12.SetValue(Dbl0, dbla)
        Dim keepOpen As Boolean = If(c, 1, 0) = DataTables.GetInt(0)
        If keepOpen = False Then
            SingletonHolder06.HideForm(Me)
        End If
    End Sub

    ''' <summary>
    ''' Reads the InputFieldAccessor14 control, seeds from LastValueReader15, and writes through
    ''' LastValueWriter13.
    ''' </summary>
    Private Sub OnInputChanged14(sender As Object, e As EventArgs)
        Dim str As String = ControlValueReader.ReadText(InputFieldAccessor14.GetControl(Me))
        Dim Dbl0 As Global.BrariRex.Last
        Dbl0 = SingletonHolder456.GetActiveLast(SingletonHolder455.GetInstance())
        Dim dbla As Double = LastValueReader15.GetValue(Dbl0)
        Dim c As Boolean = NumberParser.TryParse(str, dbla)
        LastValueWriter13.SetValue(Dbl0, dbla)
        Dim keepOpen As Boolean = If(c, 1, 0) = DataTables.GetInt(0)
        If keepOpen = False Then
            SingletonHolder06.HideForm(Me)
        End If
    End Sub

    ''' <summary>
    ''' Reads the InputFieldAccessor15 control, seeds from LastValueReader16, and writes through
    ''' LastValueWriter14.
    ''' </summary>
    Private Sub OnInputChanged15(sender As Object, e As EventArgs)
        Dim str As String = ControlValueReader.ReadText(InputFieldAccessor15.GetControl(Me))
        Dim Dbl0 As Global.BrariRex.Last
        Dbl0 = SingletonHolder456.GetActiveLast(SingletonHolder455.GetInstance())
        Dim dbla As Double = LastValueReader16.GetValue(Dbl0)
        Dim c As Boolean = NumberParser.TryParse(str, dbla)
        LastValueWriter14.SetValue(Dbl0, dbla)
        Dim keepOpen As Boolean = If(c, 1, 0) = DataTables.GetInt(0)
        If keepOpen = False Then
            SingletonHolder06.HideForm(Me)
        End If
    End Sub

    ''' <summary>
    ''' Reads the InputFieldAccessor16 control, seeds from LastValueReader17, and writes through
    ''' LastValueWriter15.
    ''' </summary>
    Private Sub OnInputChanged16(sender As Object, e As EventArgs)
        Dim str As String = ControlValueReader.ReadText(InputFieldAccessor16.GetControl(Me))
        Dim Dbl0 As Global.BrariRex.Last
        Dbl0 = SingletonHolder456.GetActiveLast(SingletonHolder455.GetInstance())
        Dim dbla As Double = LastValueReader17.GetValue(Dbl0)
        Dim c As Boolean = NumberParser.TryParse(str, dbla)
        LastValueWriter15.SetValue(Dbl0, dbla)
        Dim keepOpen As Boolean = If(c, 1, 0) = DataTables.GetInt(0)
        If keepOpen = False Then
            SingletonHolder06.HideForm(Me)
        End If
    End Sub

    ''' <summary>
    ''' Takes its text from the control that ParentHandleProvider returns, seeds from
    ''' LastValueReader18, and writes through LastValueWriter16.
    ''' </summary>
    Private Sub OnInputChanged17(sender As Object, e As EventArgs)
        Dim str As String = ControlValueReader.ReadText(ParentHandleProvider.GetControl(Me))
        Dim Dbl0 As Global.BrariRex.Last
        Dbl0 = SingletonHolder456.GetActiveLast(SingletonHolder455.GetInstance())
        Dim dbla As Double = LastValueReader18.GetValue(Dbl0)
        Dim c As Boolean = NumberParser.TryParse(str, dbla)
        LastValueWriter16.SetValue(Dbl0, dbla)
        Dim keepOpen As Boolean = If(c, 1, 0) = DataTables.GetInt(0)
        If keepOpen = False Then
            SingletonHolder06.HideForm(Me)
        End If
    End Sub

    ''' <summary>
    ''' Reads the InputFieldAccessor18 control, seeds from LastValueReader19, and writes through
    ''' LastValueWriter17.
    ''' </summary>
    Private Sub OnInputChanged18(sender As Object, e As EventArgs)
        Dim str As String = ControlValueReader.ReadText(InputFieldAccessor18.GetControl(Me))
        Dim Dbl0 As Global.BrariRex.Last
        Dbl0 = SingletonHolder456.GetActiveLast(SingletonHolder455.GetInstance())
        Dim dbla As Double = LastValueReader19.GetValue(Dbl0)
        Dim c As Boolean = NumberParser.TryParse(str, dbla)
        LastValueWriter17.SetValue(Dbl0, dbla)
        Dim keepOpen As Boolean = If(c, 1, 0) = DataTables.GetInt(0)
        If keepOpen = False Then
            SingletonHolder06.HideForm(Me)
        End If
    End Sub

    ''' <summary>
    ''' Reads the InputFieldAccessor19 control, seeds from LastValueReader20, and writes through
    ''' LastValueWriter18. It follows the same hide rule as the other handlers.
    ''' </summary>
    Private Sub OnInputChanged19(sender As Object, e As EventArgs)
        Dim str As String = ControlValueReader.ReadText(InputFieldAccessor19.GetControl(Me))
        Dim Dbl0 As Global.BrariRex.Last
        Dbl0 = SingletonHolder456.GetActiveLast(SingletonHolder455.GetInstance())
        Dim dbla As Double = LastValueReader20.GetValue(Dbl0)
        Dim c As Boolean = NumberParser.TryParse(str, dbla)
        LastValueWriter18.SetValue(Dbl0, dbla)
        Dim keepOpen As Boolean = If(c, 1, 0) = DataTables.GetInt(0)
        If keepOpen = False Then
            SingletonHolder06.HideForm(Me)
        End If
    End Sub

End Class
