' Builds four lookup tables of rounded values, takes one entry from each for the current last, and
' prints one separator-joined line of measurements and ratios to the console. The outer loop over
' i adds one row per pass and the inner loop over index adds one column per pass, so all four
' tables have the same shape. After the lookup it writes a summed property back to the last. It
' then reads and rounds a series of values and ratios, places them in a fixed-size string array,
' joins the array, and appends fields chosen by checks on the last.
Imports Rhino.Commands
Imports Rhino

Namespace BrariRex
Public Class ExportMeasurementEquations
  Inherits Command
  Private Shared _instance As ExportMeasurementEquations
  Public Sub New()
    _instance = Me
  End Sub

  Public Shared ReadOnly Property Instance() As ExportMeasurementEquations
    Get
      Return _instance
    End Get
  End Property

  Public Overrides ReadOnly Property EnglishName() As String
    Get
      Return StringTable.GetString(3421)
    End Get
  End Property

  Protected Overrides Function RunCommand(ByVal doc As RhinoDoc, ByVal mode As RunMode) As Result

    If If(SingletonHolder471.IsReady(SingletonHolder455.GetPlugIn()), 1, 0) = IntTable.GetInt(0) Then
      SingletonHolder472.Prepare(SingletonHolder455.GetPlugIn())
      Return Result.Failure
    End If

    ' When the comparison result differs from the table value, the command returns Success at once
    ' and does nothing.
    If SingletonHolder574.CompareText(SingletonHolder573.GetText(SingletonHolder455.GetPlugIn()), StringTable.GetString(3323), IntTable.GetInt(0) <> 0) <> IntTable.GetInt(0) Then
      Return Result.Success
    End If

    SingletonHolder473.SetState(SingletonHolder455.GetPlugIn(), IntTable.GetInt(0) <> 0)
    SingletonHolder475.SetEnabled(SingletonHolder474.GetControl(SingletonHolder455.GetPlugIn().m_UserControl), IntTable.GetInt(2) <> 0)
    If SingletonHolder477.IsBusy(SingletonHolder476.GetFlagSource(SingletonHolder455.GetPlugIn())) Then
      SingletonHolder478.ShowMessage(StringTable.GetString(3136), CType(IntTable.GetInt(0), MsgBoxStyle), Nothing)
      Return Result.Failure
    End If

    ' The four matrices are filled in lockstep. Each outer pass appends one row to each, so row k
    ' of every matrix belongs to the same i.
    Dim flattangles_and_flattsubmeshes_pairs As List(Of List(Of Double)) = MatrixFactory.Create()
    Dim intercept_flattangles_and_flattsubmeshes_pairs As List(Of List(Of Double)) = MatrixFactory.Create()
    Dim bridge_flattangles_and_flattsubmeshes_pairs As List(Of List(Of Double)) = MatrixFactory.Create()
    Dim bridge092222_flattangles_and_flattsubmeshes_pairs As List(Of List(Of Double)) = MatrixFactory.Create()

    ' The start, step and limit of i come from the table. These fix the row count, which bounds
    ' the row index used in the lookup below.
    Dim i As Integer = IntTable.GetInt(0)
    Do

      Dim flattangles_index0_index2_index4_index6_index_8 As List(Of Double) = DoubleListFactory.Create()
      Dim flattsubmesh_sample_lengths_index0_index2_index4_index6_index_8 As List(Of Double) = DoubleListFactory.Create()
      Dim cuspidseamshortenings_index0_index2_index4_index6_index_8 As List(Of Double) = DoubleListFactory.Create()
      Dim equatorseamstretches_index0_index2_index4_index6_index_8 As List(Of Double) = DoubleListFactory.Create()

      Dim index As Integer = IntTable.GetInt(0)
      Do

        ' This value depends only on i, so every column in one row of the first matrix holds the
        ' same rounded number.
        Dim flattsubmeshsamplelengths_thisindex As Double = IntTable.GetDouble(122) + IntTable.GetDouble(123) * i
        VectorAppender.Append(flattangles_index0_index2_index4_index6_index_8, SingletonHolder464.Round(flattsubmeshsamplelengths_thisindex, IntTable.GetInt(2)))

        Dim cuspidseamshortening_thisindex As Double
        ' The first column starts from a linear term in i. Each later column adds a constant to
        ' the rounded value already stored in the second row list at position index minus one
        ' step, so rounding carries forward along the row.
        If index = IntTable.GetInt(0) Then cuspidseamshortening_thisindex = IntTable.GetDouble(124) + IntTable.GetDouble(125) * i Else cuspidseamshortening_thisindex = ListItemReader.GetItem(flattsubmesh_sample_lengths_index0_index2_index4_index6_index_8, index - IntTable.GetInt(2)) + IntTable.GetDouble(126)
        VectorAppender.Append(flattsubmesh_sample_lengths_index0_index2_index4_index6_index_8, SingletonHolder464.Round(cuspidseamshortening_thisindex, IntTable.GetInt(2)))

        ' This is computed from the unrounded value just derived, not from the stored rounded one,
        ' and is then rounded into the third row list.
        Dim equatoradddegrees_thisindex As Double = cuspidseamshortening_thisindex / IntTable.GetDouble(58) * IntTable.GetDouble(127)
        VectorAppender.Append(cuspidseamshortenings_index0_index2_index4_index6_index_8, SingletonHolder464.Round(equatoradddegrees_thisindex, IntTable.GetInt(2)))

        ' This is a fixed offset from the same unrounded value, stored in the fourth row list.
        Dim equatorseamstretchfactorleft_thisindex As Double = cuspidseamshortening_thisindex + IntTable.GetDouble(128)
        VectorAppender.Append(equatorseamstretches_index0_index2_index4_index6_index_8, SingletonHolder464.Round(equatorseamstretchfactorleft_thisindex, IntTable.GetInt(2)))

        index += IntTable.GetInt(2)
      Loop While index <= IntTable.GetInt(8)

      flattangles_and_flattsubmeshes_pairs.Add(flattangles_index0_index2_index4_index6_index_8)
      intercept_flattangles_and_flattsubmeshes_pairs.Add(flattsubmesh_sample_lengths_index0_index2_index4_index6_index_8)
      bridge_flattangles_and_flattsubmeshes_pairs.Add(cuspidseamshortenings_index0_index2_index4_index6_index_8)
      bridge092222_flattangles_and_flattsubmeshes_pairs.Add(equatorseamstretches_index0_index2_index4_index6_index_8)

      i += IntTable.GetInt(2)
    Loop While i <= IntTable.GetInt(59)

    Dim leg As Last = SingletonHolder456.GetLast(SingletonHolder455.GetPlugIn())

    ' All four lookups use the row from IndexResolver and the column from CountResolver. Both must
    ' fall inside the table shape built above, or the list access throws.
    Dim flattsubmeshsamplelengths As Double = ListItemReader.GetItem(flattangles_and_flattsubmeshes_pairs(IndexResolver.Resolve(leg)), CountResolver.Resolve(leg))
    Dim cuspidseamshortening As Double = ListItemReader.GetItem(intercept_flattangles_and_flattsubmeshes_pairs(IndexResolver.Resolve(leg)), CountResolver.Resolve(leg))
    Dim equatorseamstretchfactorleft As Double = ListItemReader.GetItem(bridge_flattangles_and_flattsubmeshes_pairs(IndexResolver.Resolve(leg)), CountResolver.Resolve(leg))
    Dim equatorseamstretchfactorright As Double = ListItemReader.GetItem(bridge092222_flattangles_and_flattsubmeshes_pairs(IndexResolver.Resolve(leg)), CountResolver.Resolve(leg))
    ' This value comes straight from the table rather than from a matrix, and only constantValue
    ' uses it.
    Dim equatoradddegrees As Double = IntTable.GetDouble(28)

    ' The leg receives the sum of two of its own readings before any of the reads below take
    ' place.
    DocumentPropertySetter.SetValue(leg, SingletonHolder492.Read(leg) + SingletonHolder494.Read(leg))
    Dim dimensionValue As Double = SingletonHolder464.Round(DimensionValueReader.Read(leg), IntTable.GetInt(1))
    ' Double division does not throw on a zero divisor. It yields infinity or NaN, which then
    ' flows into the text unchanged.
    Dim rightRatio As Double = SingletonHolder464.Round(SingletonHolder500.Read(leg) / equatorseamstretchfactorright, IntTable.GetInt(1))
    Dim interceptRatio As Double = SingletonHolder464.Round(SingletonHolder502.Read(leg) / cuspidseamshortening, IntTable.GetInt(1))
    Dim heightRatio As Double = SingletonHolder464.Round(SingletonHolder518.Read(leg) / SingletonHolder502.Read(leg), IntTable.GetInt(1))
    Dim resultA As Double = SingletonHolder464.Round(ResultReaderA.Read(leg), IntTable.GetInt(1))
    Dim resultB As Double = SingletonHolder464.Round(ResultReaderB.Read(leg), IntTable.GetInt(1))
    Dim constantValue As Double = SingletonHolder464.Round(equatoradddegrees, IntTable.GetInt(1))
    Dim resultC As Double = SingletonHolder464.Round(ResultReaderC.Read(leg), IntTable.GetInt(1))
    Dim resultD As Double = SingletonHolder464.Round(ResultReaderD.Read(leg), IntTable.GetInt(1))
    Dim angleRatio As Double = SingletonHolder464.Round(AngleCalculator.Calculate(leg) / SingletonHolder518.Read(leg), IntTable.GetInt(1))
    Dim ratioValue As Double = SingletonHolder464.Round(RatioCalculator.Calculate(leg) / SingletonHolder502.Read(leg), IntTable.GetInt(1))
    Dim areaRatio As Double = SingletonHolder464.Round(AreaCalculator.Calculate(leg) / SingletonHolder468.Read(leg), IntTable.GetInt(1))
    Dim volumeRatio As Double = SingletonHolder464.Round(VolumeCalculator.Calculate(leg) / SingletonHolder468.Read(leg), IntTable.GetInt(1))
    Dim scaledLength As Double = SingletonHolder464.Round(GeometryMeasurer.Measure(CurveLengthProvider.GetCurve(leg)) * SingletonHolder468.Read(leg) / ModelUnitResolver.Resolve(leg), IntTable.GetInt(1))

    ' The slots are filled at table-derived positions in no ascending order, and the join follows
    ' array position, not assignment order. Any slot that is never assigned stays Nothing.
    Dim parts(IntTable.GetInt(29) - 1) As String
    parts(IntTable.GetInt(0)) = NumberFormatter.Format(dimensionValue)
    parts(IntTable.GetInt(2)) = StringTable.GetString(3006)
    parts(IntTable.GetInt(4)) = NumberFormatter.Format(rightRatio)
    parts(IntTable.GetInt(1)) = StringTable.GetString(3006)
    parts(IntTable.GetInt(5)) = NumberFormatter.Format(interceptRatio)
    parts(IntTable.GetInt(6)) = StringTable.GetString(3006)
    parts(IntTable.GetInt(7)) = NumberFormatter.Format(heightRatio)
    parts(IntTable.GetInt(14)) = StringTable.GetString(3006)
    parts(IntTable.GetInt(9)) = NumberFormatter.Format(resultA)
    parts(IntTable.GetInt(23)) = StringTable.GetString(3006)
    parts(IntTable.GetInt(11)) = NumberFormatter.Format(resultB)
    parts(IntTable.GetInt(24)) = StringTable.GetString(3006)
    parts(IntTable.GetInt(8)) = NumberFormatter.Format(constantValue)
    parts(IntTable.GetInt(25)) = StringTable.GetString(3006)
    parts(IntTable.GetInt(26)) = NumberFormatter.Format(resultC)
    parts(IntTable.GetInt(10)) = StringTable.GetString(3006)
    parts(IntTable.GetInt(13)) = NumberFormatter.Format(resultD)
    parts(IntTable.GetInt(27)) = StringTable.GetString(3006)
    parts(IntTable.GetInt(28)) = NumberFormatter.Format(angleRatio)

    Dim equationsish As String = StringJoiner.Join(parts)
    ' When a check holds, its field is added with a separator. Otherwise a fixed string from the
    ' table is appended through TextFormatter3, which takes no separator argument.
    If FlagReader.Read(leg) Then equationsish = TextFormatter2.Concat(equationsish, StringTable.GetString(3006), NumberFormatter.Format(ratioValue)) Else equationsish = TextFormatter3.Concat(equationsish, StringTable.GetString(2961))
    If CurveMeasurer.HasValue(leg) Then equationsish = TextFormatter2.Concat(equationsish, StringTable.GetString(3006), NumberFormatter.Format(areaRatio)) Else equationsish = TextFormatter3.Concat(equationsish, StringTable.GetString(2961))
    If FlagCheckerC.Check(leg) Then equationsish = TextFormatter2.Concat(equationsish, StringTable.GetString(3006), NumberFormatter.Format(scaledLength)) Else equationsish = TextFormatter3.Concat(equationsish, StringTable.GetString(3043))
    ' These last two fields are added whatever the checks above returned.
    equationsish = TextFormatter2.Concat(equationsish, StringTable.GetString(3006), NumberFormatter.Format(SingletonHolder464.Round(SingletonHolder519.Read(leg), IntTable.GetInt(1))))
    equationsish = TextFormatter2.Concat(equationsish, StringTable.GetString(3006), NumberFormatter.Format(volumeRatio))
    ' The text goes to the console only. Nothing is stored on the last or written to a file.
    ConsoleOutput.Write(equationsish)
    ' The returned Result is the enum value matching the table entry.
    Return CType(IntTable.GetInt(0), Result)
  End Function
End Class
End Namespace
