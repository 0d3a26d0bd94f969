' Recomputes a long series of derived values for the current Last instance, and toggles two flags
' on five selected items around a pass over the document's objects. RecalculateValues reads each
' input through a reader's GetValue(Me), scales it by one or more shared divisors, and stores the
' quotient through a matching ResultWriter. In several blocks a mode flag chooses between
' SecondaryDivisorReader and AlternateDivisorReader. ApplyObjectFlags first captures both flags of
' each selection, then overwrites them, applies a state change to matching document objects,
' writes the flags back from the captured values, and refreshes the preview conduit. The captures
' must happen before any write, because every later step works on the same selected items.
Imports Rhino
Imports Rhino.DocObjects

Partial Public Class Last

    ''' <summary>
    ''' Rewrites the results from the current reader values in one pass, with nothing cached, so
    ''' every line calls GetValue(Me) again for each divisor. Most results are a plain quotient: an
    ''' input of 10 over a ScaleCalculator2 value of 2 stores 5. Quotients need a nonzero divisor to
    ''' give a finite result, and this method does not test the divisor readers first.
    ''' </summary>
    Friend Sub RecalculateValues()
        ' PrimaryDivisorReader is multiplied by NumericConstants.GetDouble(260) and that product
        ' is subtracted from AnnotationStyleReader. Only the difference is then multiplied by
        ' NumericConstants.GetDouble(261), because the parentheses force the subtraction to happen
        ' before the outer multiplication.
        ResultWriter001.SetValue(Me, (AnnotationStyleReader.GetValue(Me) - PrimaryDivisorReader.GetValue(Me) * NumericConstants.GetDouble(260)) * NumericConstants.GetDouble(261))
        ' ResultWriter002 is written only when ModeFlagReader returns True, and otherwise keeps
        ' whatever value it held before this call. ValueCombiner.Combine receives BaseValueReader
        ' and BaseFactorReader in that order.
        If ModeFlagReader.GetValue(Me) Then ResultWriter002.SetValue(Me, ValueCombiner.Combine(BaseValueReader.GetValue(Me), BaseFactorReader.GetValue(Me)))
        ResultWriter003.SetValue(Me, InputReader001.GetValue(Me) / ScaleCalculator2.GetValue(Me))
        ResultWriter004.SetValue(Me, InputReader002.GetValue(Me) / BaseFactorReader.GetValue(Me))
        ' ResultWriter005 uses AnnotationStyleReader as its divisor, the same reader that feeds
        ' the subtraction for ResultWriter001.
        ResultWriter005.SetValue(Me, InputReader003.GetValue(Me) / AnnotationStyleReader.GetValue(Me))
        ' ResultWriter006 divides BaseValueReader by BaseFactorReader, the same pair passed to
        ' ValueCombiner for ResultWriter002, but this result is written whatever the mode flag
        ' holds.
        ResultWriter006.SetValue(Me, BaseValueReader.GetValue(Me) / BaseFactorReader.GetValue(Me))
        ResultWriter007.SetValue(Me, InputReader004.GetValue(Me) / ScaleCalculator2.GetValue(Me))
        ' Each line names its own divisor, and neighbouring results switch between
        ' ScaleCalculator2 and PrimaryDivisorReader. Changing how one result is scaled therefore
        ' means editing that line alone.
        ResultWriter008.SetValue(Me, InputReader005.GetValue(Me) / PrimaryDivisorReader.GetValue(Me))
        ResultWriter009.SetValue(Me, InputReader006.GetValue(Me) / ScaleCalculator2.GetValue(Me))
        ResultWriter010.SetValue(Me, InputReader007.GetValue(Me) / PrimaryDivisorReader.GetValue(Me))
        ' The four RadialOffsetReader variants alternate divisors: the plain and C readers divide
        ' by ScaleCalculator2, and the B and D readers divide by PrimaryDivisorReader.
        ResultWriter011.SetValue(Me, RadialOffsetReader.GetValue(Me) / ScaleCalculator2.GetValue(Me))
        ResultWriter012.SetValue(Me, RadialOffsetReaderB.GetValue(Me) / PrimaryDivisorReader.GetValue(Me))
        ResultWriter013.SetValue(Me, RadialOffsetReaderC.GetValue(Me) / ScaleCalculator2.GetValue(Me))
        ResultWriter014.SetValue(Me, RadialOffsetReaderD.GetValue(Me) / PrimaryDivisorReader.GetValue(Me))
        ' These six results share a combined divisor, the sum of ScaleCalculator2 and
        ' PrimaryDivisorReader. The parentheses add the two before dividing, so an input of 12
        ' with values 2 and 4 stores 12 / 6 = 2, not 12 / 2 + 4 = 10.
        ResultWriter015.SetValue(Me, InputReader008.GetValue(Me) / (ScaleCalculator2.GetValue(Me) + PrimaryDivisorReader.GetValue(Me)))
        ResultWriter016.SetValue(Me, InputReader009.GetValue(Me) / (ScaleCalculator2.GetValue(Me) + PrimaryDivisorReader.GetValue(Me)))
        ResultWriter017.SetValue(Me, InputReader010.GetValue(Me) / (ScaleCalculator2.GetValue(Me) + PrimaryDivisorReader.GetValue(Me)))
        ResultWriter018.SetValue(Me, InputReader011.GetValue(Me) / (ScaleCalculator2.GetValue(Me) + PrimaryDivisorReader.GetValue(Me)))
        ResultWriter019.SetValue(Me, InputReader012.GetValue(Me) / (ScaleCalculator2.GetValue(Me) + PrimaryDivisorReader.GetValue(Me)))
        ResultWriter020.SetValue(Me, InputReader013.GetValue(Me) / (ScaleCalculator2.GetValue(Me) + PrimaryDivisorReader.GetValue(Me)))
        ResultWriter021.SetValue(Me, InputReader014.GetValue(Me) / PrimaryDivisorReader.GetValue(Me))
        ' ModeFlagReader is mapped to 1 or 0 and compared with NumericConstants.GetInt(0). The
        ' first branch divides the four inputs by SecondaryDivisorReader and the other divides
        ' them by AlternateDivisorReader. ResultWriter022 to ResultWriter025 are written on both
        ' paths, and only their divisor changes.
        If If(ModeFlagReader.GetValue(Me), 1, 0) = NumericConstants.GetInt(0) Then
            ResultWriter022.SetValue(Me, InputReader015.GetValue(Me) / SecondaryDivisorReader.GetValue(Me))
            ResultWriter023.SetValue(Me, InputReader016.GetValue(Me) / SecondaryDivisorReader.GetValue(Me))
            ResultWriter024.SetValue(Me, InputReader017.GetValue(Me) / SecondaryDivisorReader.GetValue(Me))
            ResultWriter025.SetValue(Me, InputReader018.GetValue(Me) / SecondaryDivisorReader.GetValue(Me))
        Else
            ' The other branch keeps the same four numerators over AlternateDivisorReader: an
            ' input of 8 with AlternateDivisorReader at 4 stores 2.
            ResultWriter022.SetValue(Me, InputReader015.GetValue(Me) / AlternateDivisorReader.GetValue(Me))
            ResultWriter023.SetValue(Me, InputReader016.GetValue(Me) / AlternateDivisorReader.GetValue(Me))
            ResultWriter024.SetValue(Me, InputReader017.GetValue(Me) / AlternateDivisorReader.GetValue(Me))
            ResultWriter025.SetValue(Me, InputReader018.GetValue(Me) / AlternateDivisorReader.GetValue(Me))
        End If
        ' ResultWriter026 sits outside the mode test and always uses PrimaryDivisorReader.
        ResultWriter026.SetValue(Me, InputReader019.GetValue(Me) / PrimaryDivisorReader.GetValue(Me))
        ' The mode test is repeated here and ModeFlagReader is read again. The two tests agree
        ' only if the reader returns the same value both times.
        If If(ModeFlagReader.GetValue(Me), 1, 0) = NumericConstants.GetInt(0) Then
            ResultWriter027.SetValue(Me, InputReader020.GetValue(Me) / SecondaryDivisorReader.GetValue(Me))
            ResultWriter028.SetValue(Me, InputReader021.GetValue(Me) / SecondaryDivisorReader.GetValue(Me))
        Else
            ResultWriter027.SetValue(Me, InputReader020.GetValue(Me) / AlternateDivisorReader.GetValue(Me))
            ResultWriter028.SetValue(Me, InputReader021.GetValue(Me) / AlternateDivisorReader.GetValue(Me))
        End If
        ResultWriter029.SetValue(Me, InputReader022.GetValue(Me) / ScaleCalculator2.GetValue(Me))
        ResultWriter030.SetValue(Me, InputReader023.GetValue(Me) / PrimaryDivisorReader.GetValue(Me))
        ' When DimensionOffsetReader equals NumericConstants.GetDouble(27), that constant is
        ' stored unchanged and the division is skipped. Any other value is divided by
        ' ScaleCalculator2 plus PrimaryDivisorReader, so 9 over 1 + 2 stores 3.
        If DimensionOffsetReader.GetValue(Me) = NumericConstants.GetDouble(27) Then
            ResultWriter031.SetValue(Me, NumericConstants.GetDouble(27))
        Else
            ResultWriter031.SetValue(Me, DimensionOffsetReader.GetValue(Me) / (ScaleCalculator2.GetValue(Me) + PrimaryDivisorReader.GetValue(Me)))
        End If
        ' ArcDimensionTagSourceB gets the same pass-through test against
        ' NumericConstants.GetDouble(27) before its division by the summed divisor.
        If ArcDimensionTagSourceB.GetValue(Me) = NumericConstants.GetDouble(27) Then
            ResultWriter032.SetValue(Me, NumericConstants.GetDouble(27))
        Else
            ResultWriter032.SetValue(Me, ArcDimensionTagSourceB.GetValue(Me) / (ScaleCalculator2.GetValue(Me) + PrimaryDivisorReader.GetValue(Me)))
        End If
        ' The same pass-through test and summed divisor apply to ArcDimensionTagSourceA for
        ' ResultWriter033.
        If ArcDimensionTagSourceA.GetValue(Me) = NumericConstants.GetDouble(27) Then
            ResultWriter033.SetValue(Me, NumericConstants.GetDouble(27))
        Else
            ResultWriter033.SetValue(Me, ArcDimensionTagSourceA.GetValue(Me) / (ScaleCalculator2.GetValue(Me) + PrimaryDivisorReader.GetValue(Me)))
        End If
        ' FirstTagSource and the other ordinal tag sources below are divided exactly like the
        ' numbered input readers.
        ResultWriter034.SetValue(Me, FirstTagSource.GetValue(Me) / ScaleCalculator2.GetValue(Me))
        ' ReferenceLengthReader is a scaled result here and also the divisor for ResultWriter036.
        ' A zero length therefore gives 0 here and a non-finite quotient for ResultWriter036.
        ResultWriter035.SetValue(Me, ReferenceLengthReader.GetValue(Me) / ScaleCalculator2.GetValue(Me))
        ResultWriter036.SetValue(Me, InputReader024.GetValue(Me) / ReferenceLengthReader.GetValue(Me))
        ResultWriter037.SetValue(Me, InputReader025.GetValue(Me) / ScaleCalculator2.GetValue(Me))
        ResultWriter038.SetValue(Me, InputReader026.GetValue(Me) / PrimaryDivisorReader.GetValue(Me))
        ResultWriter039.SetValue(Me, InputReader027.GetValue(Me) / PrimaryDivisorReader.GetValue(Me))
        ' ScaleProvider is divided by ScaleCalculator2 here, and it also serves as the divisor for
        ' ResultWriter138 further down.
        ResultWriter040.SetValue(Me, ScaleProvider.GetValue(Me) / ScaleCalculator2.GetValue(Me))
        ResultWriter041.SetValue(Me, InputReader028.GetValue(Me) / ScaleCalculator2.GetValue(Me))
        ResultWriter042.SetValue(Me, InputReader029.GetValue(Me) / SecondaryDivisorReader.GetValue(Me))
        ' These three inputs are expressed relative to BaseValueReader instead of one of the
        ' divisor readers.
        ResultWriter043.SetValue(Me, InputReader030.GetValue(Me) / BaseValueReader.GetValue(Me))
        ResultWriter044.SetValue(Me, InputReader031.GetValue(Me) / BaseValueReader.GetValue(Me))
        ResultWriter045.SetValue(Me, InputReader032.GetValue(Me) / BaseValueReader.GetValue(Me))
        ResultWriter046.SetValue(Me, InputReader033.GetValue(Me) / PrimaryDivisorReader.GetValue(Me))
        ResultWriter047.SetValue(Me, InputReader034.GetValue(Me) / PrimaryDivisorReader.GetValue(Me))
        ' ReferenceWidthReader follows the same pattern: it is the numerator for ResultWriter048
        ' and the divisor for ResultWriter049.
        ResultWriter048.SetValue(Me, ReferenceWidthReader.GetValue(Me) / PrimaryDivisorReader.GetValue(Me))
        ResultWriter049.SetValue(Me, InputReader035.GetValue(Me) / ReferenceWidthReader.GetValue(Me))
        ResultWriter050.SetValue(Me, InputReader036.GetValue(Me) / ScaleCalculator2.GetValue(Me))
        ' ReferenceDepthReader is scaled by ScaleCalculator2 for ResultWriter051 and is the
        ' divisor for ResultWriter054.
        ResultWriter051.SetValue(Me, ReferenceDepthReader.GetValue(Me) / ScaleCalculator2.GetValue(Me))
        ResultWriter052.SetValue(Me, InputReader037.GetValue(Me) / SecondaryDivisorReader.GetValue(Me))
        ResultWriter053.SetValue(Me, InputReader038.GetValue(Me) / PrimaryDivisorReader.GetValue(Me))
        ResultWriter054.SetValue(Me, InputReader039.GetValue(Me) / ReferenceDepthReader.GetValue(Me))
        ResultWriter055.SetValue(Me, InputReader040.GetValue(Me) / PrimaryDivisorReader.GetValue(Me))
        ' The tag sources appear out of ordinal order. Each one is tied to its ResultWriter by the
        ' line it sits on, not by the number in its name.
        ResultWriter056.SetValue(Me, SecondTagSource.GetValue(Me) / PrimaryDivisorReader.GetValue(Me))
        ResultWriter057.SetValue(Me, ThirdTagSource.GetValue(Me) / PrimaryDivisorReader.GetValue(Me))
        ResultWriter058.SetValue(Me, InputReader041.GetValue(Me) / SecondaryDivisorReader.GetValue(Me))
        ResultWriter059.SetValue(Me, FourthTagSource.GetValue(Me) / PrimaryDivisorReader.GetValue(Me))
        ResultWriter060.SetValue(Me, FifthTagSource.GetValue(Me) / PrimaryDivisorReader.GetValue(Me))
        ResultWriter061.SetValue(Me, InputReader042.GetValue(Me) / SecondaryDivisorReader.GetValue(Me))
        ResultWriter062.SetValue(Me, ObjectIdProvider.GetValue(Me) / SecondaryDivisorReader.GetValue(Me))
        ResultWriter063.SetValue(Me, InputReader043.GetValue(Me) / SecondaryDivisorReader.GetValue(Me))
        ResultWriter064.SetValue(Me, ThirteenthTagSource.GetValue(Me) / PrimaryDivisorReader.GetValue(Me))
        ResultWriter065.SetValue(Me, TwelfthTagSource.GetValue(Me) / PrimaryDivisorReader.GetValue(Me))
        ResultWriter066.SetValue(Me, ObjectIdProviderAlt.GetValue(Me) / SecondaryDivisorReader.GetValue(Me))
        ResultWriter067.SetValue(Me, InputReader044.GetValue(Me) / SecondaryDivisorReader.GetValue(Me))
        ResultWriter068.SetValue(Me, ArrowStyleReaderA.GetValue(Me) / PrimaryDivisorReader.GetValue(Me))
        ResultWriter069.SetValue(Me, SeventhTagSource.GetValue(Me) / PrimaryDivisorReader.GetValue(Me))
        ' Pairs of inputs alternate between PrimaryDivisorReader alone and the sum of
        ' PrimaryDivisorReader and SecondaryDivisorReader. With values 4 and 2, an input of 18
        ' stores 3 here but 4.5 on a line that divides by PrimaryDivisorReader alone.
        ResultWriter070.SetValue(Me, InputReader045.GetValue(Me) / (PrimaryDivisorReader.GetValue(Me) + SecondaryDivisorReader.GetValue(Me)))
        ResultWriter071.SetValue(Me, InputReader046.GetValue(Me) / (PrimaryDivisorReader.GetValue(Me) + SecondaryDivisorReader.GetValue(Me)))
        ResultWriter072.SetValue(Me, InputReader047.GetValue(Me) / PrimaryDivisorReader.GetValue(Me))
        ResultWriter073.SetValue(Me, InputReader048.GetValue(Me) / PrimaryDivisorReader.GetValue(Me))
        ResultWriter074.SetValue(Me, EighthTagSource.GetValue(Me) / PrimaryDivisorReader.GetValue(Me))
        ResultWriter075.SetValue(Me, NinthTagSource.GetValue(Me) / PrimaryDivisorReader.GetValue(Me))
        ResultWriter076.SetValue(Me, InputReader049.GetValue(Me) / (PrimaryDivisorReader.GetValue(Me) + SecondaryDivisorReader.GetValue(Me)))
        ResultWriter077.SetValue(Me, InputReader050.GetValue(Me) / (PrimaryDivisorReader.GetValue(Me) + SecondaryDivisorReader.GetValue(Me)))
        ResultWriter078.SetValue(Me, InputReader051.GetValue(Me) / PrimaryDivisorReader.GetValue(Me))
        ResultWriter079.SetValue(Me, InputReader052.GetValue(Me) / PrimaryDivisorReader.GetValue(Me))
        ResultWriter080.SetValue(Me, TenthTagSource.GetValue(Me) / PrimaryDivisorReader.GetValue(Me))
        ResultWriter081.SetValue(Me, EleventhTagSource.GetValue(Me) / PrimaryDivisorReader.GetValue(Me))
        ResultWriter082.SetValue(Me, InputReader053.GetValue(Me) / (PrimaryDivisorReader.GetValue(Me) + SecondaryDivisorReader.GetValue(Me)))
        ResultWriter083.SetValue(Me, InputReader054.GetValue(Me) / (PrimaryDivisorReader.GetValue(Me) + SecondaryDivisorReader.GetValue(Me)))
        ResultWriter084.SetValue(Me, InputReader055.GetValue(Me) / PrimaryDivisorReader.GetValue(Me))
        ResultWriter085.SetValue(Me, InputReader056.GetValue(Me) / PrimaryDivisorReader.GetValue(Me))
        ResultWriter086.SetValue(Me, InputReader057.GetValue(Me) / (PrimaryDivisorReader.GetValue(Me) + SecondaryDivisorReader.GetValue(Me)))
        ResultWriter087.SetValue(Me, InputReader058.GetValue(Me) / (PrimaryDivisorReader.GetValue(Me) + SecondaryDivisorReader.GetValue(Me)))
        ResultWriter088.SetValue(Me, InputReader059.GetValue(Me) / PrimaryDivisorReader.GetValue(Me))
        ResultWriter089.SetValue(Me, InputReader060.GetValue(Me) / PrimaryDivisorReader.GetValue(Me))
        ResultWriter090.SetValue(Me, InputReader061.GetValue(Me) / PrimaryDivisorReader.GetValue(Me))
        ResultWriter091.SetValue(Me, InputReader062.GetValue(Me) / PrimaryDivisorReader.GetValue(Me))
        ResultWriter092.SetValue(Me, InputReader063.GetValue(Me) / (PrimaryDivisorReader.GetValue(Me) + SecondaryDivisorReader.GetValue(Me)))
        ResultWriter093.SetValue(Me, InputReader064.GetValue(Me) / (PrimaryDivisorReader.GetValue(Me) + SecondaryDivisorReader.GetValue(Me)))
        ResultWriter094.SetValue(Me, InputReader065.GetValue(Me) / PrimaryDivisorReader.GetValue(Me))
        ResultWriter095.SetValue(Me, InputReader066.GetValue(Me) / PrimaryDivisorReader.GetValue(Me))
        ResultWriter096.SetValue(Me, FourteenthTagSource.GetValue(Me) / PrimaryDivisorReader.GetValue(Me))
        ResultWriter097.SetValue(Me, FifteenthTagSource.GetValue(Me) / PrimaryDivisorReader.GetValue(Me))
        ResultWriter098.SetValue(Me, InputReader067.GetValue(Me) / (PrimaryDivisorReader.GetValue(Me) + SecondaryDivisorReader.GetValue(Me)))
        ResultWriter099.SetValue(Me, InputReader068.GetValue(Me) / (PrimaryDivisorReader.GetValue(Me) + SecondaryDivisorReader.GetValue(Me)))
        ResultWriter100.SetValue(Me, InputReader069.GetValue(Me) / PrimaryDivisorReader.GetValue(Me))
        ResultWriter101.SetValue(Me, InputReader070.GetValue(Me) / PrimaryDivisorReader.GetValue(Me))
        ' From here up to ResultWriter120, every input is divided by SecondaryDivisorReader alone
        ' with no mode test. The ModeFlagReader blocks above instead swap in
        ' AlternateDivisorReader.
        ResultWriter102.SetValue(Me, InputReader071.GetValue(Me) / SecondaryDivisorReader.GetValue(Me))
        ResultWriter103.SetValue(Me, TextHeightReader.GetValue(Me) / SecondaryDivisorReader.GetValue(Me))
        ResultWriter104.SetValue(Me, TextWidthReader.GetValue(Me) / SecondaryDivisorReader.GetValue(Me))
        ResultWriter105.SetValue(Me, InputReader072.GetValue(Me) / SecondaryDivisorReader.GetValue(Me))
        ResultWriter106.SetValue(Me, InputReader073.GetValue(Me) / SecondaryDivisorReader.GetValue(Me))
        ' ResultWriter107 is set to NumericConstants.GetDouble(53) only when InputReader074 equals
        ' NumericConstants.GetDouble(13), and for any other input it is left untouched.
        ' ResultWriter108, below, is recomputed from the same input on every call.
        If InputReader074.GetValue(Me) = NumericConstants.GetDouble(13) Then ResultWriter107.SetValue(Me, NumericConstants.GetDouble(53))
        ResultWriter108.SetValue(Me, InputReader074.GetValue(Me) / SecondaryDivisorReader.GetValue(Me))
        ' InputReader075 follows the same pattern for ResultWriter109 and ResultWriter110: a
        ' conditional constant, then an unconditional quotient.
        If InputReader075.GetValue(Me) = NumericConstants.GetDouble(13) Then ResultWriter109.SetValue(Me, NumericConstants.GetDouble(53))
        ResultWriter110.SetValue(Me, InputReader075.GetValue(Me) / SecondaryDivisorReader.GetValue(Me))
        ResultWriter111.SetValue(Me, InputReader076.GetValue(Me) / SecondaryDivisorReader.GetValue(Me))
        ResultWriter112.SetValue(Me, InputReader077.GetValue(Me) / SecondaryDivisorReader.GetValue(Me))
        ResultWriter113.SetValue(Me, InputReader078.GetValue(Me) / SecondaryDivisorReader.GetValue(Me))
        ResultWriter114.SetValue(Me, InputReader079.GetValue(Me) / SecondaryDivisorReader.GetValue(Me))
        ResultWriter115.SetValue(Me, InputReader080.GetValue(Me) / SecondaryDivisorReader.GetValue(Me))
        ResultWriter116.SetValue(Me, InputReader081.GetValue(Me) / SecondaryDivisorReader.GetValue(Me))
        ResultWriter117.SetValue(Me, InputReader082.GetValue(Me) / SecondaryDivisorReader.GetValue(Me))
        ResultWriter118.SetValue(Me, InputReader083.GetValue(Me) / SecondaryDivisorReader.GetValue(Me))
        ResultWriter119.SetValue(Me, InputReader084.GetValue(Me) / SecondaryDivisorReader.GetValue(Me))
        ResultWriter120.SetValue(Me, InputReader085.GetValue(Me) / SecondaryDivisorReader.GetValue(Me))
        ' ResultWriter121 to ResultWriter124 return to plain quotients over ScaleCalculator2 or
        ' PrimaryDivisorReader.
        ResultWriter121.SetValue(Me, InputReader086.GetValue(Me) / ScaleCalculator2.GetValue(Me))
        ResultWriter122.SetValue(Me, InputReader087.GetValue(Me) / PrimaryDivisorReader.GetValue(Me))
        ResultWriter123.SetValue(Me, InputReader088.GetValue(Me) / ScaleCalculator2.GetValue(Me))
        ResultWriter124.SetValue(Me, InputReader089.GetValue(Me) / ScaleCalculator2.GetValue(Me))
        ' From here, results pass the input through GeometryMeasurer.Measure, multiply by a second
        ' reader, then divide. Because * and / share precedence and run left to right, a measure
        ' of 6 with ScaleCalculator2 at 2 and a divisor of 4 stores (6 × 2) / 4 = 3.
        ' ResultWriter125 is written only when InstanceHolder0082 returns True.
        If InstanceHolder0082.GetValue(Me) Then ResultWriter125.SetValue(Me, GeometryMeasurer.Measure(InputReader090.GetValue(Me)) * ScaleCalculator2.GetValue(Me) / SecondaryDivisorReader.GetValue(Me))
        ResultWriter126.SetValue(Me, GeometryMeasurer.Measure(InputReader091.GetValue(Me)) * ScaleCalculator2.GetValue(Me) / SecondaryDivisorReader.GetValue(Me))
        ResultWriter127.SetValue(Me, GeometryMeasurer.Measure(InputReader092.GetValue(Me)) * ScaleCalculator2.GetValue(Me) / SecondaryDivisorReader.GetValue(Me))
        ResultWriter128.SetValue(Me, GeometryMeasurer.Measure(InputReader093.GetValue(Me)) * ScaleCalculator2.GetValue(Me) / PrimaryDivisorReader.GetValue(Me))
        ResultWriter129.SetValue(Me, GeometryMeasurer.Measure(InputReader094.GetValue(Me)) * ScaleCalculator2.GetValue(Me) / PrimaryDivisorReader.GetValue(Me))
        ResultWriter130.SetValue(Me, GeometryMeasurer.Measure(InputReader095.GetValue(Me)) * ScaleCalculator2.GetValue(Me) / PrimaryDivisorReader.GetValue(Me))
        ResultWriter131.SetValue(Me, GeometryMeasurer.Measure(InputReader096.GetValue(Me)) * ScaleCalculator2.GetValue(Me) / PrimaryDivisorReader.GetValue(Me))
        ResultWriter132.SetValue(Me, GeometryMeasurer.Measure(InputReader097.GetValue(Me)) * ScaleCalculator2.GetValue(Me) / PrimaryDivisorReader.GetValue(Me))
        ResultWriter133.SetValue(Me, GeometryMeasurer.Measure(InputReader098.GetValue(Me)) * ScaleCalculator2.GetValue(Me) / PrimaryDivisorReader.GetValue(Me))
        ResultWriter134.SetValue(Me, GeometryMeasurer.Measure(InputReader099.GetValue(Me)) * ScaleCalculator2.GetValue(Me) / PrimaryDivisorReader.GetValue(Me))
        ResultWriter135.SetValue(Me, GeometryMeasurer.Measure(InputReader100.GetValue(Me)) * ScaleCalculator2.GetValue(Me) / PrimaryDivisorReader.GetValue(Me))
        ResultWriter136.SetValue(Me, GeometryMeasurer.Measure(InputReader101.GetValue(Me)) * ScaleCalculator2.GetValue(Me) / PrimaryDivisorReader.GetValue(Me))
        ResultWriter137.SetValue(Me, GeometryMeasurer.Measure(InputReader102.GetValue(Me)) * ScaleCalculator2.GetValue(Me) / PrimaryDivisorReader.GetValue(Me))
        ' ResultWriter138 divides by ScaleProvider instead of one of the divisor readers.
        ResultWriter138.SetValue(Me, GeometryMeasurer.Measure(InputReader103.GetValue(Me)) * ScaleCalculator2.GetValue(Me) / ScaleProvider.GetValue(Me))
        ' ResultWriter139 swaps the roles: the measure is multiplied by SecondaryDivisorReader and
        ' divided by ScaleCalculator2. A measure of 6 with values 4 and 2 therefore stores 12, not
        ' 3.
        ResultWriter139.SetValue(Me, GeometryMeasurer.Measure(InputReader104.GetValue(Me)) * SecondaryDivisorReader.GetValue(Me) / ScaleCalculator2.GetValue(Me))
        ResultWriter140.SetValue(Me, GeometryMeasurer.Measure(InputReader105.GetValue(Me)) * ScaleCalculator2.GetValue(Me) / SecondaryDivisorReader.GetValue(Me))
        ' In this mode block only the divisor changes, between SecondaryDivisorReader and
        ' AlternateDivisorReader. ScaleCalculator2 stays the multiplier in both branches, and
        ' ResultWriter141 to ResultWriter144 are written on either path.
        If If(ModeFlagReader.GetValue(Me), 1, 0) = NumericConstants.GetInt(0) Then
            ResultWriter141.SetValue(Me, GeometryMeasurer.Measure(InputReader106.GetValue(Me)) * ScaleCalculator2.GetValue(Me) / SecondaryDivisorReader.GetValue(Me))
            ResultWriter142.SetValue(Me, GeometryMeasurer.Measure(InputReader107.GetValue(Me)) * ScaleCalculator2.GetValue(Me) / SecondaryDivisorReader.GetValue(Me))
            ResultWriter143.SetValue(Me, GeometryMeasurer.Measure(TextTagScaleA.GetValue(Me)) * ScaleCalculator2.GetValue(Me) / SecondaryDivisorReader.GetValue(Me))
            ResultWriter144.SetValue(Me, GeometryMeasurer.Measure(InputReader108.GetValue(Me)) * ScaleCalculator2.GetValue(Me) / SecondaryDivisorReader.GetValue(Me))
        Else
            ResultWriter141.SetValue(Me, GeometryMeasurer.Measure(InputReader106.GetValue(Me)) * ScaleCalculator2.GetValue(Me) / AlternateDivisorReader.GetValue(Me))
            ResultWriter142.SetValue(Me, GeometryMeasurer.Measure(InputReader107.GetValue(Me)) * ScaleCalculator2.GetValue(Me) / AlternateDivisorReader.GetValue(Me))
            ResultWriter143.SetValue(Me, GeometryMeasurer.Measure(TextTagScaleA.GetValue(Me)) * ScaleCalculator2.GetValue(Me) / AlternateDivisorReader.GetValue(Me))
            ResultWriter144.SetValue(Me, GeometryMeasurer.Measure(InputReader108.GetValue(Me)) * ScaleCalculator2.GetValue(Me) / AlternateDivisorReader.GetValue(Me))
        End If
        ' ValueCountReader and DimensionCountReader go through the same measure, times
        ' ScaleCalculator2, over PrimaryDivisorReader formula as the geometry inputs around them.
        ResultWriter145.SetValue(Me, GeometryMeasurer.Measure(ValueCountReader.GetValue(Me)) * ScaleCalculator2.GetValue(Me) / PrimaryDivisorReader.GetValue(Me))
        ResultWriter146.SetValue(Me, GeometryMeasurer.Measure(DimensionCountReader.GetValue(Me)) * ScaleCalculator2.GetValue(Me) / PrimaryDivisorReader.GetValue(Me))
        ResultWriter147.SetValue(Me, GeometryMeasurer.Measure(InputReader109.GetValue(Me)) * ScaleCalculator2.GetValue(Me) / PrimaryDivisorReader.GetValue(Me))
        ' The multiplier becomes SecondaryDivisorReader and the divisor PrimaryDivisorReader: a
        ' measure of 5 with SecondaryDivisorReader at 4 and PrimaryDivisorReader at 2 stores 10.
        ResultWriter148.SetValue(Me, GeometryMeasurer.Measure(InputReader110.GetValue(Me)) * SecondaryDivisorReader.GetValue(Me) / PrimaryDivisorReader.GetValue(Me))
        ResultWriter149.SetValue(Me, GeometryMeasurer.Measure(InputReader111.GetValue(Me)) * SecondaryDivisorReader.GetValue(Me) / PrimaryDivisorReader.GetValue(Me))
        ResultWriter150.SetValue(Me, GeometryMeasurer.Measure(InputReader112.GetValue(Me)) * SecondaryDivisorReader.GetValue(Me) / PrimaryDivisorReader.GetValue(Me))
        ResultWriter151.SetValue(Me, GeometryMeasurer.Measure(InputReader113.GetValue(Me)) * SecondaryDivisorReader.GetValue(Me) / PrimaryDivisorReader.GetValue(Me))
        ' Here PrimaryDivisorReader is the multiplier, and the mode test picks the divisor:
        ' SecondaryDivisorReader on the first branch, AlternateDivisorReader on the other.
        If If(ModeFlagReader.GetValue(Me), 1, 0) = NumericConstants.GetInt(0) Then
            ResultWriter152.SetValue(Me, GeometryMeasurer.Measure(InputReader114.GetValue(Me)) * PrimaryDivisorReader.GetValue(Me) / SecondaryDivisorReader.GetValue(Me))
            ResultWriter153.SetValue(Me, GeometryMeasurer.Measure(InputReader115.GetValue(Me)) * PrimaryDivisorReader.GetValue(Me) / SecondaryDivisorReader.GetValue(Me))
        Else
            ResultWriter152.SetValue(Me, GeometryMeasurer.Measure(InputReader114.GetValue(Me)) * PrimaryDivisorReader.GetValue(Me) / AlternateDivisorReader.GetValue(Me))
            ResultWriter153.SetValue(Me, GeometryMeasurer.Measure(InputReader115.GetValue(Me)) * PrimaryDivisorReader.GetValue(Me) / AlternateDivisorReader.GetValue(Me))
        End If
        ResultWriter154.SetValue(Me, GeometryMeasurer.Measure(InputReader116.GetValue(Me)) * SecondaryDivisorReader.GetValue(Me) / PrimaryDivisorReader.GetValue(Me))
        ResultWriter155.SetValue(Me, GeometryMeasurer.Measure(InputReader117.GetValue(Me)) * SecondaryDivisorReader.GetValue(Me) / PrimaryDivisorReader.GetValue(Me))
        ResultWriter156.SetValue(Me, GeometryMeasurer.Measure(InputReader118.GetValue(Me)) * SecondaryDivisorReader.GetValue(Me) / PrimaryDivisorReader.GetValue(Me))
        ResultWriter157.SetValue(Me, GeometryMeasurer.Measure(InputReader119.GetValue(Me)) * SecondaryDivisorReader.GetValue(Me) / PrimaryDivisorReader.GetValue(Me))
        ' DimensionStyleReaderA and the TextTagScale readers pass through GeometryMeasurer.Measure
        ' just like the numbered inputs.
        ResultWriter158.SetValue(Me, GeometryMeasurer.Measure(DimensionStyleReaderA.GetValue(Me)) * SecondaryDivisorReader.GetValue(Me) / PrimaryDivisorReader.GetValue(Me))
        ResultWriter159.SetValue(Me, GeometryMeasurer.Measure(InputReader120.GetValue(Me)) * SecondaryDivisorReader.GetValue(Me) / PrimaryDivisorReader.GetValue(Me))
        ResultWriter160.SetValue(Me, GeometryMeasurer.Measure(InputReader121.GetValue(Me)) * SecondaryDivisorReader.GetValue(Me) / PrimaryDivisorReader.GetValue(Me))
        ResultWriter161.SetValue(Me, GeometryMeasurer.Measure(InputReader122.GetValue(Me)) * SecondaryDivisorReader.GetValue(Me) / PrimaryDivisorReader.GetValue(Me))
        ResultWriter162.SetValue(Me, GeometryMeasurer.Measure(InputReader123.GetValue(Me)) * SecondaryDivisorReader.GetValue(Me) / PrimaryDivisorReader.GetValue(Me))
        ResultWriter163.SetValue(Me, GeometryMeasurer.Measure(InputReader124.GetValue(Me)) * SecondaryDivisorReader.GetValue(Me) / PrimaryDivisorReader.GetValue(Me))
        ResultWriter164.SetValue(Me, GeometryMeasurer.Measure(InputReader125.GetValue(Me)) * SecondaryDivisorReader.GetValue(Me) / PrimaryDivisorReader.GetValue(Me))
        ResultWriter165.SetValue(Me, GeometryMeasurer.Measure(TextTagScaleD.GetValue(Me)) * SecondaryDivisorReader.GetValue(Me) / PrimaryDivisorReader.GetValue(Me))
        ResultWriter166.SetValue(Me, GeometryMeasurer.Measure(TextTagScaleE.GetValue(Me)) * SecondaryDivisorReader.GetValue(Me) / PrimaryDivisorReader.GetValue(Me))
        ' In this mode block the divisor stays PrimaryDivisorReader, and the test swaps the
        ' multiplier instead, between SecondaryDivisorReader and AlternateDivisorReader.
        If If(ModeFlagReader.GetValue(Me), 1, 0) = NumericConstants.GetInt(0) Then
            ResultWriter167.SetValue(Me, GeometryMeasurer.Measure(TextTagScaleB.GetValue(Me)) * SecondaryDivisorReader.GetValue(Me) / PrimaryDivisorReader.GetValue(Me))
            ResultWriter168.SetValue(Me, GeometryMeasurer.Measure(TextTagScaleC.GetValue(Me)) * SecondaryDivisorReader.GetValue(Me) / PrimaryDivisorReader.GetValue(Me))
        Else
            ResultWriter167.SetValue(Me, GeometryMeasurer.Measure(TextTagScaleB.GetValue(Me)) * AlternateDivisorReader.GetValue(Me) / PrimaryDivisorReader.GetValue(Me))
            ResultWriter168.SetValue(Me, GeometryMeasurer.Measure(TextTagScaleC.GetValue(Me)) * AlternateDivisorReader.GetValue(Me) / PrimaryDivisorReader.GetValue(Me))
        End If
        ResultWriter169.SetValue(Me, GeometryMeasurer.Measure(InputReader126.GetValue(Me)) * SecondaryDivisorReader.GetValue(Me) / PrimaryDivisorReader.GetValue(Me))
        ResultWriter170.SetValue(Me, GeometryMeasurer.Measure(InputReader127.GetValue(Me)) * SecondaryDivisorReader.GetValue(Me) / PrimaryDivisorReader.GetValue(Me))
        ResultWriter171.SetValue(Me, GeometryMeasurer.Measure(InputReader128.GetValue(Me)) * SecondaryDivisorReader.GetValue(Me) / PrimaryDivisorReader.GetValue(Me))
        ResultWriter172.SetValue(Me, GeometryMeasurer.Measure(InputReader129.GetValue(Me)) * SecondaryDivisorReader.GetValue(Me) / PrimaryDivisorReader.GetValue(Me))
        ' ResultWriter173 and ResultWriter174 keep SecondaryDivisorReader as the multiplier but
        ' divide by ScaleCalculator2 instead of PrimaryDivisorReader.
        ResultWriter173.SetValue(Me, GeometryMeasurer.Measure(InputReader130.GetValue(Me)) * SecondaryDivisorReader.GetValue(Me) / ScaleCalculator2.GetValue(Me))
        ResultWriter174.SetValue(Me, GeometryMeasurer.Measure(InputReader131.GetValue(Me)) * SecondaryDivisorReader.GetValue(Me) / ScaleCalculator2.GetValue(Me))
        ResultWriter175.SetValue(Me, GeometryMeasurer.Measure(InputReader132.GetValue(Me)) * ScaleCalculator2.GetValue(Me) / PrimaryDivisorReader.GetValue(Me))
        ResultWriter176.SetValue(Me, GeometryMeasurer.Measure(InputReader133.GetValue(Me)) * ScaleCalculator2.GetValue(Me) / PrimaryDivisorReader.GetValue(Me))
        ' This mode block has the same shape as the one for ResultWriter141 to ResultWriter144:
        ' ScaleCalculator2 multiplies, and only the divisor switches.
        If If(ModeFlagReader.GetValue(Me), 1, 0) = NumericConstants.GetInt(0) Then
            ResultWriter177.SetValue(Me, GeometryMeasurer.Measure(InputReader134.GetValue(Me)) * ScaleCalculator2.GetValue(Me) / SecondaryDivisorReader.GetValue(Me))
            ResultWriter178.SetValue(Me, GeometryMeasurer.Measure(InputReader135.GetValue(Me)) * ScaleCalculator2.GetValue(Me) / SecondaryDivisorReader.GetValue(Me))
            ResultWriter179.SetValue(Me, GeometryMeasurer.Measure(InputReader136.GetValue(Me)) * ScaleCalculator2.GetValue(Me) / SecondaryDivisorReader.GetValue(Me))
            ResultWriter180.SetValue(Me, GeometryMeasurer.Measure(InputReader137.GetValue(Me)) * ScaleCalculator2.GetValue(Me) / SecondaryDivisorReader.GetValue(Me))
        Else
            ResultWriter177.SetValue(Me, GeometryMeasurer.Measure(InputReader134.GetValue(Me)) * ScaleCalculator2.GetValue(Me) / AlternateDivisorReader.GetValue(Me))
            ResultWriter178.SetValue(Me, GeometryMeasurer.Measure(InputReader135.GetValue(Me)) * ScaleCalculator2.GetValue(Me) / AlternateDivisorReader.GetValue(Me))
            ResultWriter179.SetValue(Me, GeometryMeasurer.Measure(InputReader136.GetValue(Me)) * ScaleCalculator2.GetValue(Me) / AlternateDivisorReader.GetValue(Me))
            ResultWriter180.SetValue(Me, GeometryMeasurer.Measure(InputReader137.GetValue(Me)) * ScaleCalculator2.GetValue(Me) / AlternateDivisorReader.GetValue(Me))
        End If
        ' The two distance readers use the measure, times ScaleCalculator2, over
        ' PrimaryDivisorReader.
        ResultWriter181.SetValue(Me, GeometryMeasurer.Measure(FirstDistanceReader.GetValue(Me)) * ScaleCalculator2.GetValue(Me) / PrimaryDivisorReader.GetValue(Me))
        ResultWriter182.SetValue(Me, GeometryMeasurer.Measure(SecondDistanceReader.GetValue(Me)) * ScaleCalculator2.GetValue(Me) / PrimaryDivisorReader.GetValue(Me))
        ' The last five results go back to plain division by ScaleCalculator2, without
        ' GeometryMeasurer.
        ResultWriter183.SetValue(Me, InputReader138.GetValue(Me) / ScaleCalculator2.GetValue(Me))
        ResultWriter184.SetValue(Me, InputReader139.GetValue(Me) / ScaleCalculator2.GetValue(Me))
        ResultWriter185.SetValue(Me, InputReader140.GetValue(Me) / ScaleCalculator2.GetValue(Me))
        ResultWriter186.SetValue(Me, InputReader141.GetValue(Me) / ScaleCalculator2.GetValue(Me))
        ResultWriter187.SetValue(Me, InputReader142.GetValue(Me) / ScaleCalculator2.GetValue(Me))
    End Sub

    ''' <summary>
    ''' Temporarily sets two flags on five selected items, applies ObjectStateApplier to document
    ''' objects that match four of them, and then writes the flags back. The Function never assigns
    ''' a result, so callers receive Nothing. The doc argument is used only to supply the object
    ''' table passed to ObjectStateApplier.
    ''' </summary>
    Friend Function ApplyObjectFlags(ByVal doc As RhinoDoc) As Object
        ' The first flag of all five selections is read here, before anything writes to them. The
        ' writes below overwrite these flags, and the final steps need the values read here to put
        ' them back. Each selection is fetched again through the full SingletonHolder476 and
        ' SingletonHolder455 chain at every use, not kept in a local.
        Dim curvePrimary As Boolean = PrimaryFlagReader.Read(CurveSelector.Select(SingletonHolder476.GetInstance(SingletonHolder455.GetInstance())))
        Dim surfacePrimary As Boolean = PrimaryFlagReader.Read(SurfaceSelector2.Select(SingletonHolder476.GetInstance(SingletonHolder455.GetInstance())))
        Dim solidPrimary As Boolean = PrimaryFlagReader.Read(SolidSelector.Select(SingletonHolder476.GetInstance(SingletonHolder455.GetInstance())))
        Dim entityPrimary As Boolean = PrimaryFlagReader.Read(EntitySelector.Select(SingletonHolder476.GetInstance(SingletonHolder455.GetInstance())))
        Dim viewPrimary As Boolean = PrimaryFlagReader.Read(ViewSelector.Select(SingletonHolder476.GetInstance(SingletonHolder455.GetInstance())))
        ' The second flag of each selection comes from InstanceHolder080.GetFlag rather than
        ' PrimaryFlagReader, and it is restored by its own set of branches at the end.
        Dim curveSecondary As Boolean = InstanceHolder080.GetFlag(CurveSelector.Select(SingletonHolder476.GetInstance(SingletonHolder455.GetInstance())))
        Dim surfaceSecondary As Boolean = InstanceHolder080.GetFlag(SurfaceSelector2.Select(SingletonHolder476.GetInstance(SingletonHolder455.GetInstance())))
        Dim solidSecondary As Boolean = InstanceHolder080.GetFlag(SolidSelector.Select(SingletonHolder476.GetInstance(SingletonHolder455.GetInstance())))
        Dim entitySecondary As Boolean = InstanceHolder080.GetFlag(EntitySelector.Select(SingletonHolder476.GetInstance(SingletonHolder455.GetInstance())))
        Dim viewSecondary As Boolean = InstanceHolder080.GetFlag(ViewSelector.Select(SingletonHolder476.GetInstance(SingletonHolder455.GetInstance())))

        ' For each selection, FlagSetter sets the first flag to NumericConstants.GetInt(0) <> 0
        ' and ObjectFlagWriter sets the second to NumericConstants.GetInt(2) <> 0.
        ' ObjectSetter.Apply then commits both. The order here is curve, solid, surface, view,
        ' entity, which differs from the capture order above.
        FlagSetter.SetFlag(CurveSelector.Select(SingletonHolder476.GetInstance(SingletonHolder455.GetInstance())), NumericConstants.GetInt(0) <> 0)
        ObjectFlagWriter.Write(CurveSelector.Select(SingletonHolder476.GetInstance(SingletonHolder455.GetInstance())), NumericConstants.GetInt(2) <> 0)
        ObjectSetter.Apply(CurveSelector.Select(SingletonHolder476.GetInstance(SingletonHolder455.GetInstance())))
        FlagSetter.SetFlag(SolidSelector.Select(SingletonHolder476.GetInstance(SingletonHolder455.GetInstance())), NumericConstants.GetInt(0) <> 0)
        ObjectFlagWriter.Write(SolidSelector.Select(SingletonHolder476.GetInstance(SingletonHolder455.GetInstance())), NumericConstants.GetInt(2) <> 0)
        ObjectSetter.Apply(SolidSelector.Select(SingletonHolder476.GetInstance(SingletonHolder455.GetInstance())))
        FlagSetter.SetFlag(SurfaceSelector2.Select(SingletonHolder476.GetInstance(SingletonHolder455.GetInstance())), NumericConstants.GetInt(0) <> 0)
        ObjectFlagWriter.Write(SurfaceSelector2.Select(SingletonHolder476.GetInstance(SingletonHolder455.GetInstance())), NumericConstants.GetInt(2) <> 0)
        ObjectSetter.Apply(SurfaceSelector2.Select(SingletonHolder476.GetInstance(SingletonHolder455.GetInstance())))
        FlagSetter.SetFlag(ViewSelector.Select(SingletonHolder476.GetInstance(SingletonHolder455.GetInstance())), NumericConstants.GetInt(0) <> 0)
        ObjectFlagWriter.Write(ViewSelector.Select(SingletonHolder476.GetInstance(SingletonHolder455.GetInstance())), NumericConstants.GetInt(2) <> 0)
        ObjectSetter.Apply(ViewSelector.Select(SingletonHolder476.GetInstance(SingletonHolder455.GetInstance())))
        ' The entity selection is the last to be set before the object loop, so all five
        ' selections carry the temporary flags by the time the loop starts.
        FlagSetter.SetFlag(EntitySelector.Select(SingletonHolder476.GetInstance(SingletonHolder455.GetInstance())), NumericConstants.GetInt(0) <> 0)
        ObjectFlagWriter.Write(EntitySelector.Select(SingletonHolder476.GetInstance(SingletonHolder455.GetInstance())), NumericConstants.GetInt(2) <> 0)
        ObjectSetter.Apply(EntitySelector.Select(SingletonHolder476.GetInstance(SingletonHolder455.GetInstance())))

        ' The loop enumerates objects of the document returned by
        ' ActiveDocumentSource.GetDocument, while ObjectStateApplier is handed the object table of
        ' the doc parameter. The two refer to the same objects only when doc is that document.
        For Each obj As RhinoObject In DocumentAccess2.GetObjects(ActiveDocumentSource.GetDocument())
            ' An object qualifies when the index read from its attributes equals the id read from
            ' the solid, surface, view or entity selection. The curve selection is not compared.
            ' VB's Or does not short-circuit, so all four comparisons run for every object.
            If LayerIndexReader.Read(ObjectAccessor.GetAttributes(obj)) = LayerIdReader.Read(SolidSelector.Select(SingletonHolder476.GetInstance(SingletonHolder455.GetInstance()))) Or LayerIndexReader.Read(ObjectAccessor.GetAttributes(obj)) = LayerIdReader.Read(SurfaceSelector2.Select(SingletonHolder476.GetInstance(SingletonHolder455.GetInstance()))) Or LayerIndexReader.Read(ObjectAccessor.GetAttributes(obj)) = LayerIdReader.Read(ViewSelector.Select(SingletonHolder476.GetInstance(SingletonHolder455.GetInstance()))) Or LayerIndexReader.Read(ObjectAccessor.GetAttributes(obj)) = LayerIdReader.Read(EntitySelector.Select(SingletonHolder476.GetInstance(SingletonHolder455.GetInstance()))) Then
                ' Each matching object is passed with NumericConstants.GetInt(2) <> 0 as the state
                ' argument, the same value written to the second flags above.
                ObjectStateApplier.Apply(DocumentAccess2.GetObjects(doc), obj, NumericConstants.GetInt(2) <> 0)
            End If
        Next

        ' The first flag is written back only for selections whose captured value was True. A
        ' selection captured as False keeps the value FlagSetter wrote at the start of this
        ' method.
        If curvePrimary Then
            FlagSetter.SetFlag(CurveSelector.Select(SingletonHolder476.GetInstance(SingletonHolder455.GetInstance())), NumericConstants.GetInt(2) <> 0)
            ObjectSetter.Apply(CurveSelector.Select(SingletonHolder476.GetInstance(SingletonHolder455.GetInstance())))
        End If
        ' The surface selection is restored by the same rule: it is written only when
        ' surfacePrimary was captured as True.
        If surfacePrimary Then
            FlagSetter.SetFlag(SurfaceSelector2.Select(SingletonHolder476.GetInstance(SingletonHolder455.GetInstance())), NumericConstants.GetInt(2) <> 0)
            ObjectSetter.Apply(SurfaceSelector2.Select(SingletonHolder476.GetInstance(SingletonHolder455.GetInstance())))
        End If
        If solidPrimary Then
            FlagSetter.SetFlag(SolidSelector.Select(SingletonHolder476.GetInstance(SingletonHolder455.GetInstance())), NumericConstants.GetInt(2) <> 0)
            ObjectSetter.Apply(SolidSelector.Select(SingletonHolder476.GetInstance(SingletonHolder455.GetInstance())))
        End If
        ' The entity and view selections follow the same True-only restore as the curve, surface
        ' and solid selections.
        If entityPrimary Then
            FlagSetter.SetFlag(EntitySelector.Select(SingletonHolder476.GetInstance(SingletonHolder455.GetInstance())), NumericConstants.GetInt(2) <> 0)
            ObjectSetter.Apply(EntitySelector.Select(SingletonHolder476.GetInstance(SingletonHolder455.GetInstance())))
        End If
        If viewPrimary Then
            FlagSetter.SetFlag(ViewSelector.Select(SingletonHolder476.GetInstance(SingletonHolder455.GetInstance())), NumericConstants.GetInt(2) <> 0)
            ObjectSetter.Apply(ViewSelector.Select(SingletonHolder476.GetInstance(SingletonHolder455.GetInstance())))
        End If

        ' Unlike the first flag, the second flag is written in both branches:
        ' NumericConstants.GetInt(2) <> 0 when the captured value was True, and
        ' NumericConstants.GetInt(0) <> 0 otherwise. ObjectSetter.Apply runs after each write.
        If curveSecondary Then
            ObjectFlagWriter.Write(CurveSelector.Select(SingletonHolder476.GetInstance(SingletonHolder455.GetInstance())), NumericConstants.GetInt(2) <> 0)
            ObjectSetter.Apply(CurveSelector.Select(SingletonHolder476.GetInstance(SingletonHolder455.GetInstance())))
        Else
            ' A curve selection captured as False gets the GetInt(0) value. It is written back
            ' here even though the earlier temporary step set it from GetInt(2).
            ObjectFlagWriter.Write(CurveSelector.Select(SingletonHolder476.GetInstance(SingletonHolder455.GetInstance())), NumericConstants.GetInt(0) <> 0)
            ObjectSetter.Apply(CurveSelector.Select(SingletonHolder476.GetInstance(SingletonHolder455.GetInstance())))
        End If
        If surfaceSecondary Then
            ObjectFlagWriter.Write(SurfaceSelector2.Select(SingletonHolder476.GetInstance(SingletonHolder455.GetInstance())), NumericConstants.GetInt(2) <> 0)
            ObjectSetter.Apply(SurfaceSelector2.Select(SingletonHolder476.GetInstance(SingletonHolder455.GetInstance())))
        Else
            ObjectFlagWriter.Write(SurfaceSelector2.Select(SingletonHolder476.GetInstance(SingletonHolder455.GetInstance())), NumericConstants.GetInt(0) <> 0)
            ObjectSetter.Apply(SurfaceSelector2.Select(SingletonHolder476.GetInstance(SingletonHolder455.GetInstance())))
        End If
        ' The solid, entity and view selections repeat the same two-branch restore of the second
        ' flag.
        If solidSecondary Then
            ObjectFlagWriter.Write(SolidSelector.Select(SingletonHolder476.GetInstance(SingletonHolder455.GetInstance())), NumericConstants.GetInt(2) <> 0)
            ObjectSetter.Apply(SolidSelector.Select(SingletonHolder476.GetInstance(SingletonHolder455.GetInstance())))
        Else
            ObjectFlagWriter.Write(SolidSelector.Select(SingletonHolder476.GetInstance(SingletonHolder455.GetInstance())), NumericConstants.GetInt(0) <> 0)
            ObjectSetter.Apply(SolidSelector.Select(SingletonHolder476.GetInstance(SingletonHolder455.GetInstance())))
        End If
        If entitySecondary Then
            ObjectFlagWriter.Write(EntitySelector.Select(SingletonHolder476.GetInstance(SingletonHolder455.GetInstance())), NumericConstants.GetInt(2) <> 0)
            ObjectSetter.Apply(EntitySelector.Select(SingletonHolder476.GetInstance(SingletonHolder455.GetInstance())))
        Else
            ObjectFlagWriter.Write(EntitySelector.Select(SingletonHolder476.GetInstance(SingletonHolder455.GetInstance())), NumericConstants.GetInt(0) <> 0)
            ObjectSetter.Apply(EntitySelector.Select(SingletonHolder476.GetInstance(SingletonHolder455.GetInstance())))
        End If
        If viewSecondary Then
            ObjectFlagWriter.Write(ViewSelector.Select(SingletonHolder476.GetInstance(SingletonHolder455.GetInstance())), NumericConstants.GetInt(2) <> 0)
            ObjectSetter.Apply(ViewSelector.Select(SingletonHolder476.GetInstance(SingletonHolder455.GetInstance())))
        Else
            ObjectFlagWriter.Write(ViewSelector.Select(SingletonHolder476.GetInstance(SingletonHolder455.GetInstance())), NumericConstants.GetInt(0) <> 0)
            ObjectSetter.Apply(ViewSelector.Select(SingletonHolder476.GetInstance(SingletonHolder455.GetInstance())))
        End If

        ' ConduitRegistry.Refresh runs once at the end, after all five selections have had both
        ' flags handled, instead of after each individual write.
        ConduitRegistry.Refresh(PreviewModule.PreviewConduit)
    End Function

End Class
