' Derives many values from readings on this instance and stores them back through writer objects,
' with no value returned. CalculateLinearMeasurementsFromMults runs one long pass in a fixed
' order. Most outputs are an input times a shared factor: InputReader002, InputReader024,
' InputReader028, ScaleCalculator2.Calculate, or a sum of two of them. Others pass such a product,
' divided by another of those factors, through ArcTangentCalculator.Compute. Flag and settings
' checks pick the factor or skip a write. CalculateTertiaryParameters writes a few values of the
' same linear form, some from inside a jump-driven dispatch, and repeats the OutputWriter001
' formula used by the other method.
Partial Public Class Last

    ''' <summary>
    ''' Has no Return statement, so callers get Nothing; its results exist only as the writes to
    ''' OutputWriter001 through OutputWriter004. OutputWriter002 is written on every call.
    ''' OutputWriter003 and OutputWriter004 are written only when the dispatch below reaches their
    ''' state cases.
    ''' </summary>
    Public Function CalculateTertiaryParameters() As Object
        ' The flag is turned into 0 or 1 and compared with an integer from DataTables, so whether
        ' the base formula runs depends on that table entry as well as on the flag.
        Dim useBaseFormula As Boolean = (If(InstanceHolder0082.IsActive(Me), 1, 0) = DataTables.GetInt(0))
        If useBaseFormula Then
            ' Same expression as the non-active branch of CalculateLinearMeasurementsFromMults: a
            ' weighted Bernstein term plus a weighted linear term in InputReader001, scaled by the
            ' ratio GetDouble(31)/GetDouble(32). Change both places together or the two methods
            ' will disagree.
            OutputWriter001.Write(Me, (DataTables.GetDouble(701) * BernsteinBasis.Evaluate(InputReader001.Read(Me), DataTables.GetDouble(1)) + DataTables.GetDouble(232) * InputReader001.Read(Me)) * DataTables.GetDouble(31) / DataTables.GetDouble(32))
        End If
        ' Linear in InputReader001 (slope GetDouble(133), offset GetDouble(134)) with the same
        ' GetDouble(31)/GetDouble(32) scaling as the other writes here.
        OutputWriter002.Write(Me, (DataTables.GetDouble(133) * InputReader001.Read(Me) + DataTables.GetDouble(134)) * DataTables.GetDouble(31) / DataTables.GetDouble(32))

        ' The four keys and state drive the jump dispatch below. Every one is assigned before it
        ' is read, so their VB default of 0 never matters.
        Dim state As Integer
        Dim outerKey As Integer
        Dim middleKey As Integer
        Dim innerKey As Integer
        Dim selector As Integer

RestartState:
        ' The starting state comes from an external resolver. Only the state cases under
        ' DispatchOuter write output or leave the method.
        state = Global.BrariRex.BrariRex.Morph.ResolveStateKey(69)
        outerKey = 26
MixOuter:
        ' Every key is built by XOR with a DataTables integer, so the case labels below are only
        ' reachable for particular table contents. With any table value, 26 and 27 differ only in
        ' bit 0, so the outer key built here and the one rebuilt after the Case Else reset also
        ' differ only in that bit.
        outerKey = outerKey Xor DataTables.GetInt(344)
ResetMiddle:
        ' Unlike the other keys, middleKey is loaded straight from the table here, not mixed. The
        ' XOR path for it starts at MixMiddle.
        middleKey = DataTables.GetInt(19)
        innerKey = 29
MixInner:
        ' The starting value 29 and the reset value 27 differ in bits 1 and 2. So the two inner
        ' keys this step can produce always differ by XOR 6, whatever GetInt(340) holds.
        innerKey = innerKey Xor DataTables.GetInt(340)
ResetSelector:
        selector = DataTables.GetInt(42)
MixSelector:
        selector = selector Xor DataTables.GetInt(288)
        ' Offsetting by 148 turns the selector into a small index: a selector of 148 goes to
        ' DispatchInner, 149 to ResetInner and 150 to MixInner. Any other value falls to the GoTo
        ' below, reloads the selector and mixes again.
        Select Case selector - 148
            Case 0
                GoTo DispatchInner
            Case 1
                GoTo ResetInner
            Case 2
                GoTo MixInner
        End Select
        GoTo ResetSelector

DispatchInner:
        ' Inner key 140 is the only route to the middle-key test, and middle key 139 is the only
        ' route to DispatchOuter. That is the sole path to output and to exit.
        Select Case innerKey
            Case 139
                GoTo ResetMiddle
            Case 140
                Select Case middleKey
                    Case 139
                        GoTo DispatchOuter
                    Case 140
                        GoTo ResetOuter
                    Case 141
                        GoTo MixOuter
                End Select
                ' An unmatched middle key resets the inner key to 27 and re-mixes it, rather than
                ' leaving the loop.
                innerKey = 27
                GoTo MixInner
            Case 141
                GoTo MixMiddle
            Case Else
                ' A selector reset to 27 becomes 27 Xor GetInt(288). With the same table value,
                ' that differs in its low two bits from the 24 Xor GetInt(288) produced after
                ' ResetInner.
                selector = 27
                GoTo MixSelector
        End Select

DispatchOuter:
        ' Outer key 141 runs one state step. 143 skips the step but still advances the state. 142
        ' restarts from the resolver. Any other value re-mixes the middle key.
        Select Case outerKey
            Case 141
                ' Assigned states are not the next case labels directly. AdvanceState XORs them
                ' with GetInt(214) first, so -29 becomes -29 Xor GetInt(214) before the next
                ' comparison.
                Select Case state
                    Case -149
                        state = -29
                    Case -148
                        state = -2
                    Case -147
                        ' Same linear form as OutputWriter002, with its own slope GetDouble(131)
                        ' and offset GetDouble(132).
                        OutputWriter003.Write(Me, (DataTables.GetDouble(131) * InputReader001.Read(Me) + DataTables.GetDouble(132)) * DataTables.GetDouble(31) / DataTables.GetDouble(32))
                        state = -8
                    Case -146
                        ' Slope GetDouble(702) and offset GetDouble(95), then the shared
                        ' GetDouble(31)/GetDouble(32) scaling.
                        OutputWriter004.Write(Me, (DataTables.GetDouble(702) * InputReader001.Read(Me) + DataTables.GetDouble(95)) * DataTables.GetDouble(31) / DataTables.GetDouble(32))
                        state = -1
                    Case -145
                        state = -3
                    Case -144
                        ' The only way out of the dispatch. Until state -144 is reached the jumps
                        ' keep cycling, so the table values must lead here.
                        Exit Function
                    Case Else
                        ' An unknown state does not advance. It rebuilds the outer key from 27,
                        ' which differs from the initial 26 only in bit 0.
                        outerKey = 27
                        GoTo MixOuter
                End Select
                GoTo AdvanceState
            Case 142
                GoTo RestartState
            Case 143
                GoTo AdvanceState
            Case Else
                ' Resets middleKey to 25 and jumps past ResetOuter into MixMiddle. The outer key
                ' keeps its current value.
                middleKey = 25
                GoTo MixMiddle
        End Select

AdvanceState:
        ' XOR with the same value twice restores a state, so applying this step an even number of
        ' times in a row without a reassignment returns to the earlier state.
        state = state Xor DataTables.GetInt(214)
ResetOuter:
        ' Falls through MixMiddle and ResetInner, so one advance reloads the outer key, re-mixes
        ' the middle key from 24, reloads the inner key and rebuilds the selector from 24.
        outerKey = DataTables.GetInt(12)
        middleKey = 24
MixMiddle:
        middleKey = middleKey Xor DataTables.GetInt(344)
ResetInner:
        ' Jumps to MixSelector rather than ResetSelector, so the selector here is 24 Xor
        ' GetInt(288), not the GetInt(42)-based value.
        innerKey = DataTables.GetInt(44)
        selector = 24
        GoTo MixSelector
    End Function

    ''' <summary>
    ''' Has no Return statement, so callers get Nothing. Everything is done through about two
    ''' hundred writer calls in source order, and each read is repeated per expression, not cached.
    ''' ScaleCalculator2.Calculate(Me) in particular is called again on every line that uses it.
    ''' </summary>
    Public Function CalculateLinearMeasurementsFromMults() As Object
        ' The only subtraction form: the AnnotationStyleReader value minus InputReader002 scaled
        ' by GetDouble(260), all scaled by GetDouble(261).
        OutputWriter005.Write(Me, (AnnotationStyleReader.Read(Me) - InputReader002.Read(Me) * DataTables.GetDouble(260)) * DataTables.GetDouble(261))
        ' Here the flag is tested directly. Elsewhere it is turned into 0 or 1 and compared with
        ' GetInt(0), so the two kinds of test can disagree.
        If StateFlagReader.Read(Me) Then OutputWriter006.Write(Me, ValueCombiner.Combine(InputReader003.Read(Me), InputReader004.Read(Me)))
        OutputWriter007.Write(Me, InputReader005.Read(Me) * InputReader004.Read(Me))
        OutputWriter008.Write(Me, InputReader006.Read(Me) * AnnotationStyleReader.Read(Me))
        ' Settings come from SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()) on
        ' every check, never from a cached local. When the feature is off, OutputWriter009 is not
        ' written at all and keeps whatever value it held.
        If FeatureCheckA.IsSet(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())) Then OutputWriter009.Write(Me, InputReader007.Read(Me) * InputReader004.Read(Me))
        ' The multiplier comes from a vector converted by SingletonHolder520, not from one of the
        ' shared factors.
        OutputWriter010.Write(Me, InputReader003.Read(Me) * SingletonHolder520.Convert(VectorSource.GetVector(Me)))
        OutputWriter011.Write(Me, InputReader008.Read(Me) * ScaleCalculator2.Calculate(Me))
        OutputWriter012.Write(Me, InputReader009.Read(Me) * ScaleCalculator2.Calculate(Me))
        OutputWriter013.Write(Me, InputReader010.Read(Me) * InputReader002.Read(Me))
        OutputWriter014.Write(Me, InputReader011.Read(Me) * ScaleCalculator2.Calculate(Me))
        OutputWriter015.Write(Me, InputReader012.Read(Me) * InputReader002.Read(Me))
        OutputWriter016.Write(Me, InputReader013.Read(Me) * ScaleCalculator2.Calculate(Me))
        OutputWriter017.Write(Me, InputReader014.Read(Me) * InputReader002.Read(Me))
        OutputWriter018.Write(Me, InputReader015.Read(Me) * ScaleCalculator2.Calculate(Me))
        OutputWriter019.Write(Me, InputReader016.Read(Me) * InputReader002.Read(Me))
        ' These six lines use the sum of ScaleCalculator2 and InputReader002 as the factor. For
        ' example, 2 × (5 + 3) gives 16.
        OutputWriter020.Write(Me, InputReader017.Read(Me) * (ScaleCalculator2.Calculate(Me) + InputReader002.Read(Me)))
        OutputWriter021.Write(Me, InputReader018.Read(Me) * (ScaleCalculator2.Calculate(Me) + InputReader002.Read(Me)))
        OutputWriter022.Write(Me, InputReader019.Read(Me) * (ScaleCalculator2.Calculate(Me) + InputReader002.Read(Me)))
        OutputWriter023.Write(Me, InputReader020.Read(Me) * (ScaleCalculator2.Calculate(Me) + InputReader002.Read(Me)))
        OutputWriter024.Write(Me, InputReader021.Read(Me) * (ScaleCalculator2.Calculate(Me) + InputReader002.Read(Me)))
        OutputWriter025.Write(Me, InputReader022.Read(Me) * (ScaleCalculator2.Calculate(Me) + InputReader002.Read(Me)))
        ' The flag chooses the common multiplier for all four outputs: InputReader024 when the
        ' comparison holds, otherwise InputReader028. The same set of writers is filled on both
        ' branches.
        If If(StateFlagReader.Read(Me), 1, 0) = DataTables.GetInt(0) Then
            OutputWriter026.Write(Me, InputReader023.Read(Me) * InputReader024.Read(Me))
            OutputWriter027.Write(Me, InputReader025.Read(Me) * InputReader024.Read(Me))
            OutputWriter028.Write(Me, InputReader026.Read(Me) * InputReader024.Read(Me))
            OutputWriter029.Write(Me, InputReader027.Read(Me) * InputReader024.Read(Me))
        Else
            OutputWriter026.Write(Me, InputReader023.Read(Me) * InputReader028.Read(Me))
            OutputWriter027.Write(Me, InputReader025.Read(Me) * InputReader028.Read(Me))
            OutputWriter028.Write(Me, InputReader026.Read(Me) * InputReader028.Read(Me))
            OutputWriter029.Write(Me, InputReader027.Read(Me) * InputReader028.Read(Me))
        End If
        ' These two always use InputReader002, whatever the flag says.
        OutputWriter030.Write(Me, InputReader029.Read(Me) * InputReader002.Read(Me))
        OutputWriter031.Write(Me, InputReader030.Read(Me) * InputReader002.Read(Me))
        ' Same flag test and multiplier choice as above, applied to OutputWriter032 and
        ' OutputWriter033.
        If If(StateFlagReader.Read(Me), 1, 0) = DataTables.GetInt(0) Then
            OutputWriter032.Write(Me, InputReader031.Read(Me) * InputReader024.Read(Me))
            OutputWriter033.Write(Me, InputReader032.Read(Me) * InputReader024.Read(Me))
        Else
            OutputWriter032.Write(Me, InputReader031.Read(Me) * InputReader028.Read(Me))
            OutputWriter033.Write(Me, InputReader032.Read(Me) * InputReader028.Read(Me))
        End If
        OutputWriter034.Write(Me, InputReader033.Read(Me) * ScaleCalculator2.Calculate(Me))
        OutputWriter035.Write(Me, InputReader034.Read(Me) * InputReader002.Read(Me))
        ' An input equal to GetDouble(27) is passed through unchanged instead of being scaled.
        ' This holds the next three outputs at that value.
        If InputReader035.Read(Me) = DataTables.GetDouble(27) Then
            OutputWriter036.Write(Me, DataTables.GetDouble(27))
        Else
            OutputWriter036.Write(Me, InputReader035.Read(Me) * (ScaleCalculator2.Calculate(Me) + InputReader002.Read(Me)))
        End If
        If InputReader036.Read(Me) = DataTables.GetDouble(27) Then
            OutputWriter037.Write(Me, DataTables.GetDouble(27))
        Else
            OutputWriter037.Write(Me, InputReader036.Read(Me) * (ScaleCalculator2.Calculate(Me) + InputReader002.Read(Me)))
        End If
        If InputReader037.Read(Me) = DataTables.GetDouble(27) Then
            OutputWriter038.Write(Me, DataTables.GetDouble(27))
        Else
            OutputWriter038.Write(Me, InputReader037.Read(Me) * (ScaleCalculator2.Calculate(Me) + InputReader002.Read(Me)))
        End If
        OutputWriter039.Write(Me, InputReader038.Read(Me) * ScaleCalculator2.Calculate(Me))
        ' Or, unlike OrElse, runs both settings checks every time. The write happens when either
        ' check's 0/1 value equals GetInt(0).
        If If(FlagCheck.IsSet(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())), 1, 0) = DataTables.GetInt(0) Or If(ModeCheck.IsSet(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())), 1, 0) = DataTables.GetInt(0) Then OutputWriter040.Write(Me, InputReader039.Read(Me) * ScaleCalculator2.Calculate(Me))
        ' Constant ratio GetDouble(174)/GetDouble(130) times InputReader040. The next line uses
        ' GetDouble(41) in place of GetDouble(174).
        OutputWriter041.Write(Me, DataTables.GetDouble(174) * InputReader040.Read(Me) / DataTables.GetDouble(130))
        OutputWriter042.Write(Me, DataTables.GetDouble(41) * InputReader040.Read(Me) / DataTables.GetDouble(130))
        OutputWriter043.Write(Me, InputReader041.Read(Me) * InputReader040.Read(Me))
        OutputWriter044.Write(Me, InputReader042.Read(Me) * ScaleCalculator2.Calculate(Me))
        ' Same combined test as OutputWriter040. When it fails, neither OutputWriter045 nor
        ' OutputWriter046 is written.
        If If(FlagCheck.IsSet(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())), 1, 0) = DataTables.GetInt(0) Or If(ModeCheck.IsSet(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())), 1, 0) = DataTables.GetInt(0) Then
            OutputWriter045.Write(Me, InputReader043.Read(Me) * InputReader002.Read(Me))
            OutputWriter046.Write(Me, InputReader044.Read(Me) * InputReader002.Read(Me))
        End If
        OutputWriter047.Write(Me, InputReader045.Read(Me) * ScaleCalculator2.Calculate(Me))
        OutputWriter048.Write(Me, InputReader046.Read(Me) * ScaleCalculator2.Calculate(Me))
        OutputWriter049.Write(Me, InputReader047.Read(Me) * InputReader024.Read(Me))
        ' Same test again. These three outputs use InputReader003 as the common multiplier.
        If If(FlagCheck.IsSet(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())), 1, 0) = DataTables.GetInt(0) Or If(ModeCheck.IsSet(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())), 1, 0) = DataTables.GetInt(0) Then
            OutputWriter050.Write(Me, InputReader003.Read(Me) * InputReader048.Read(Me))
            OutputWriter051.Write(Me, InputReader049.Read(Me) * InputReader003.Read(Me))
            OutputWriter052.Write(Me, InputReader050.Read(Me) * InputReader003.Read(Me))
        End If
        OutputWriter053.Write(Me, InputReader051.Read(Me) * InputReader002.Read(Me))
        OutputWriter054.Write(Me, InputReader052.Read(Me) * InputReader002.Read(Me))
        OutputWriter055.Write(Me, InputReader053.Read(Me) * InputReader002.Read(Me))
        OutputWriter056.Write(Me, InputReader054.Read(Me) * InputReader055.Read(Me))
        ' Writes a table constant with no dependence on this instance.
        OutputWriter057.Write(Me, DataTables.GetDouble(703))
        If FeatureCheckB.IsSet(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())) Then OutputWriter058.Write(Me, InputReader056.Read(Me) * ScaleCalculator2.Calculate(Me))
        ' OutputWriter001 is written on both branches. The active branch uses an arctangent of a
        ' ratio, and the other branch repeats the base formula from CalculateTertiaryParameters.
        If InstanceHolder0082.IsActive(Me) Then
            OutputWriter001.Write(Me, ArcTangentCalculator.Compute(InputReader057.Read(Me) * InputReader024.Read(Me) / ScaleCalculator2.Calculate(Me)))
        Else
            OutputWriter001.Write(Me, (DataTables.GetDouble(701) * BernsteinBasis.Evaluate(InputReader001.Read(Me), DataTables.GetDouble(1)) + DataTables.GetDouble(232) * InputReader001.Read(Me)) * DataTables.GetDouble(31) / DataTables.GetDouble(32))
        End If
        OutputWriter059.Write(Me, InputReader058.Read(Me) * ScaleCalculator2.Calculate(Me))
        OutputWriter060.Write(Me, InputReader059.Read(Me) * InputReader024.Read(Me))
        OutputWriter061.Write(Me, InputReader060.Read(Me) * InputReader002.Read(Me))
        ' One of the few lines whose multiplier, InputReader062, appears nowhere else.
        OutputWriter062.Write(Me, InputReader061.Read(Me) * InputReader062.Read(Me))
        OutputWriter063.Write(Me, InputReader063.Read(Me) * InputReader002.Read(Me))
        OutputWriter064.Write(Me, InputReader064.Read(Me) * InputReader002.Read(Me))
        OutputWriter065.Write(Me, InputReader065.Read(Me) * InputReader002.Read(Me))
        OutputWriter066.Write(Me, InputReader066.Read(Me) * InputReader024.Read(Me))
        OutputWriter067.Write(Me, InputReader067.Read(Me) * InputReader002.Read(Me))
        OutputWriter068.Write(Me, InputReader068.Read(Me) * InputReader002.Read(Me))
        OutputWriter069.Write(Me, InputReader069.Read(Me) * InputReader024.Read(Me))
        OutputWriter070.Write(Me, InputReader070.Read(Me) * InputReader024.Read(Me))
        OutputWriter071.Write(Me, InputReader071.Read(Me) * InputReader024.Read(Me))
        OutputWriter072.Write(Me, InputReader072.Read(Me) * InputReader002.Read(Me))
        OutputWriter073.Write(Me, InputReader073.Read(Me) * InputReader002.Read(Me))
        OutputWriter074.Write(Me, InputReader074.Read(Me) * InputReader024.Read(Me))
        OutputWriter075.Write(Me, InputReader075.Read(Me) * InputReader024.Read(Me))
        OutputWriter076.Write(Me, InputReader076.Read(Me) * InputReader002.Read(Me))
        OutputWriter077.Write(Me, InputReader077.Read(Me) * InputReader002.Read(Me))
        ' From here on, lines alternate between the InputReader002 factor and the sum
        ' InputReader002 + InputReader024. For example, 4 × (1.5 + 0.5) gives 8.
        OutputWriter078.Write(Me, InputReader078.Read(Me) * (InputReader002.Read(Me) + InputReader024.Read(Me)))
        OutputWriter079.Write(Me, InputReader079.Read(Me) * (InputReader002.Read(Me) + InputReader024.Read(Me)))
        OutputWriter080.Write(Me, InputReader080.Read(Me) * InputReader002.Read(Me))
        OutputWriter081.Write(Me, InputReader081.Read(Me) * InputReader002.Read(Me))
        OutputWriter082.Write(Me, InputReader082.Read(Me) * InputReader002.Read(Me))
        OutputWriter083.Write(Me, InputReader083.Read(Me) * InputReader002.Read(Me))
        OutputWriter084.Write(Me, InputReader084.Read(Me) * (InputReader002.Read(Me) + InputReader024.Read(Me)))
        OutputWriter085.Write(Me, InputReader085.Read(Me) * (InputReader002.Read(Me) + InputReader024.Read(Me)))
        OutputWriter086.Write(Me, InputReader086.Read(Me) * InputReader002.Read(Me))
        OutputWriter087.Write(Me, InputReader087.Read(Me) * InputReader002.Read(Me))
        OutputWriter088.Write(Me, InputReader088.Read(Me) * InputReader002.Read(Me))
        OutputWriter089.Write(Me, InputReader089.Read(Me) * InputReader002.Read(Me))
        OutputWriter090.Write(Me, InputReader090.Read(Me) * (InputReader002.Read(Me) + InputReader024.Read(Me)))
        OutputWriter091.Write(Me, InputReader091.Read(Me) * (InputReader002.Read(Me) + InputReader024.Read(Me)))
        OutputWriter092.Write(Me, InputReader092.Read(Me) * InputReader002.Read(Me))
        OutputWriter093.Write(Me, InputReader093.Read(Me) * InputReader002.Read(Me))
        OutputWriter094.Write(Me, InputReader094.Read(Me) * (InputReader002.Read(Me) + InputReader024.Read(Me)))
        OutputWriter095.Write(Me, InputReader095.Read(Me) * (InputReader002.Read(Me) + InputReader024.Read(Me)))
        OutputWriter096.Write(Me, InputReader096.Read(Me) * InputReader002.Read(Me))
        OutputWriter097.Write(Me, InputReader097.Read(Me) * InputReader002.Read(Me))
        OutputWriter098.Write(Me, InputReader098.Read(Me) * InputReader002.Read(Me))
        OutputWriter099.Write(Me, InputReader099.Read(Me) * InputReader002.Read(Me))
        OutputWriter100.Write(Me, InputReader100.Read(Me) * (InputReader002.Read(Me) + InputReader024.Read(Me)))
        OutputWriter101.Write(Me, InputReader101.Read(Me) * (InputReader002.Read(Me) + InputReader024.Read(Me)))
        OutputWriter102.Write(Me, InputReader102.Read(Me) * InputReader002.Read(Me))
        OutputWriter103.Write(Me, InputReader103.Read(Me) * InputReader002.Read(Me))
        OutputWriter104.Write(Me, InputReader104.Read(Me) * InputReader002.Read(Me))
        OutputWriter105.Write(Me, InputReader105.Read(Me) * InputReader002.Read(Me))
        OutputWriter106.Write(Me, InputReader106.Read(Me) * (InputReader002.Read(Me) + InputReader024.Read(Me)))
        OutputWriter107.Write(Me, InputReader107.Read(Me) * (InputReader002.Read(Me) + InputReader024.Read(Me)))
        OutputWriter108.Write(Me, InputReader108.Read(Me) * InputReader002.Read(Me))
        OutputWriter109.Write(Me, InputReader109.Read(Me) * InputReader002.Read(Me))
        ' A run of seventeen outputs all scaled by InputReader024.
        OutputWriter110.Write(Me, InputReader110.Read(Me) * InputReader024.Read(Me))
        OutputWriter111.Write(Me, InputReader111.Read(Me) * InputReader024.Read(Me))
        OutputWriter112.Write(Me, InputReader112.Read(Me) * InputReader024.Read(Me))
        OutputWriter113.Write(Me, InputReader113.Read(Me) * InputReader024.Read(Me))
        OutputWriter114.Write(Me, InputReader114.Read(Me) * InputReader024.Read(Me))
        OutputWriter115.Write(Me, InputReader115.Read(Me) * InputReader024.Read(Me))
        OutputWriter116.Write(Me, InputReader116.Read(Me) * InputReader024.Read(Me))
        OutputWriter117.Write(Me, InputReader117.Read(Me) * InputReader024.Read(Me))
        OutputWriter118.Write(Me, InputReader118.Read(Me) * InputReader024.Read(Me))
        OutputWriter119.Write(Me, InputReader119.Read(Me) * InputReader024.Read(Me))
        OutputWriter120.Write(Me, InputReader120.Read(Me) * InputReader024.Read(Me))
        OutputWriter121.Write(Me, InputReader121.Read(Me) * InputReader024.Read(Me))
        OutputWriter122.Write(Me, InputReader122.Read(Me) * InputReader024.Read(Me))
        OutputWriter123.Write(Me, InputReader123.Read(Me) * InputReader024.Read(Me))
        OutputWriter124.Write(Me, InputReader124.Read(Me) * InputReader024.Read(Me))
        OutputWriter125.Write(Me, InputReader125.Read(Me) * InputReader024.Read(Me))
        OutputWriter126.Write(Me, InputReader126.Read(Me) * InputReader024.Read(Me))
        ' Back to a mix of ScaleCalculator2 and InputReader002 factors before the arctangent
        ' section.
        OutputWriter127.Write(Me, InputReader127.Read(Me) * ScaleCalculator2.Calculate(Me))
        OutputWriter128.Write(Me, InputReader128.Read(Me) * InputReader002.Read(Me))
        OutputWriter129.Write(Me, InputReader129.Read(Me) * ScaleCalculator2.Calculate(Me))
        OutputWriter130.Write(Me, InputReader130.Read(Me) * ScaleCalculator2.Calculate(Me))
        ' The arctangent section starts here. Each value passed is input × factor ÷ another
        ' factor, so a zero divisor reaches Compute as the result of Double division.
        OutputWriter131.Write(Me, ArcTangentCalculator.Compute(InputReader131.Read(Me) * InputReader024.Read(Me) / ScaleCalculator2.Calculate(Me)))
        OutputWriter132.Write(Me, ArcTangentCalculator.Compute(InputReader132.Read(Me) * InputReader024.Read(Me) / ScaleCalculator2.Calculate(Me)))
        OutputWriter133.Write(Me, ArcTangentCalculator.Compute(InputReader133.Read(Me) * InputReader002.Read(Me) / ScaleCalculator2.Calculate(Me)))
        OutputWriter134.Write(Me, ArcTangentCalculator.Compute(InputReader134.Read(Me) * InputReader002.Read(Me) / ScaleCalculator2.Calculate(Me)))
        OutputWriter135.Write(Me, ArcTangentCalculator.Compute(InputReader135.Read(Me) * InputReader002.Read(Me) / ScaleCalculator2.Calculate(Me)))
        OutputWriter136.Write(Me, ArcTangentCalculator.Compute(InputReader136.Read(Me) * InputReader002.Read(Me) / ScaleCalculator2.Calculate(Me)))
        OutputWriter137.Write(Me, ArcTangentCalculator.Compute(InputReader137.Read(Me) * InputReader002.Read(Me) / ScaleCalculator2.Calculate(Me)))
        OutputWriter138.Write(Me, ArcTangentCalculator.Compute(InputReader138.Read(Me) * InputReader002.Read(Me) / ScaleCalculator2.Calculate(Me)))
        OutputWriter139.Write(Me, ArcTangentCalculator.Compute(InputReader139.Read(Me) * InputReader002.Read(Me) / ScaleCalculator2.Calculate(Me)))
        OutputWriter140.Write(Me, ArcTangentCalculator.Compute(InputReader140.Read(Me) * InputReader002.Read(Me) / ScaleCalculator2.Calculate(Me)))
        OutputWriter141.Write(Me, ArcTangentCalculator.Compute(InputReader141.Read(Me) * InputReader002.Read(Me) / ScaleCalculator2.Calculate(Me)))
        OutputWriter142.Write(Me, ArcTangentCalculator.Compute(InputReader142.Read(Me) * InputReader002.Read(Me) / ScaleCalculator2.Calculate(Me)))
        ' Inputs above the GetDouble(13) threshold go straight through. Otherwise the input is
        ' negated before Compute, and the result is subtracted from GetDouble(31). This line
        ' scales by ScaleProvider.GetScale, unlike its neighbours.
        If InputReader143.Read(Me) > DataTables.GetDouble(13) Then
            OutputWriter143.Write(Me, ArcTangentCalculator.Compute(InputReader143.Read(Me) * ScaleProvider.GetScale(Me) / ScaleCalculator2.Calculate(Me)))
        Else
            ' Worked case: input −2, scale 3 and divisor 6 give Compute(1), and the stored value
            ' is GetDouble(31) − Compute(1).
            OutputWriter143.Write(Me, DataTables.GetDouble(31) - ArcTangentCalculator.Compute(-InputReader143.Read(Me) * ScaleProvider.GetScale(Me) / ScaleCalculator2.Calculate(Me)))
        End If
        ' The factors are inverted compared with the next line: ScaleCalculator2 multiplies and
        ' InputReader024 divides.
        OutputWriter144.Write(Me, ArcTangentCalculator.Compute(InputReader144.Read(Me) * ScaleCalculator2.Calculate(Me) / InputReader024.Read(Me)))
        OutputWriter145.Write(Me, ArcTangentCalculator.Compute(InputReader145.Read(Me) * InputReader024.Read(Me) / ScaleCalculator2.Calculate(Me)))
        ' The flag test swaps only the multiplier (InputReader024 or InputReader028). The divisor
        ' stays ScaleCalculator2, and OutputWriter148 keeps the threshold reflection on both
        ' branches.
        If If(StateFlagReader.Read(Me), 1, 0) = DataTables.GetInt(0) Then
            OutputWriter146.Write(Me, ArcTangentCalculator.Compute(InputReader146.Read(Me) * InputReader024.Read(Me) / ScaleCalculator2.Calculate(Me)))
            OutputWriter147.Write(Me, ArcTangentCalculator.Compute(InputReader147.Read(Me) * InputReader024.Read(Me) / ScaleCalculator2.Calculate(Me)))
            If InputReader148.Read(Me) > DataTables.GetDouble(13) Then
                OutputWriter148.Write(Me, ArcTangentCalculator.Compute(InputReader148.Read(Me) * InputReader024.Read(Me) / ScaleCalculator2.Calculate(Me)))
            Else
                OutputWriter148.Write(Me, DataTables.GetDouble(31) - ArcTangentCalculator.Compute(-InputReader148.Read(Me) * InputReader024.Read(Me) / ScaleCalculator2.Calculate(Me)))
            End If
            OutputWriter149.Write(Me, ArcTangentCalculator.Compute(InputReader149.Read(Me) * InputReader024.Read(Me) / ScaleCalculator2.Calculate(Me)))
        Else
            OutputWriter146.Write(Me, ArcTangentCalculator.Compute(InputReader146.Read(Me) * InputReader028.Read(Me) / ScaleCalculator2.Calculate(Me)))
            OutputWriter147.Write(Me, ArcTangentCalculator.Compute(InputReader147.Read(Me) * InputReader028.Read(Me) / ScaleCalculator2.Calculate(Me)))
            If InputReader148.Read(Me) > DataTables.GetDouble(13) Then
                OutputWriter148.Write(Me, ArcTangentCalculator.Compute(InputReader148.Read(Me) * InputReader028.Read(Me) / ScaleCalculator2.Calculate(Me)))
            Else
                OutputWriter148.Write(Me, DataTables.GetDouble(31) - ArcTangentCalculator.Compute(-InputReader148.Read(Me) * InputReader028.Read(Me) / ScaleCalculator2.Calculate(Me)))
            End If
            OutputWriter149.Write(Me, ArcTangentCalculator.Compute(InputReader149.Read(Me) * InputReader028.Read(Me) / ScaleCalculator2.Calculate(Me)))
        End If
        ' Gets the same arctangent form as its neighbours, despite the writer's name.
        ValueCountWriter.Write(Me, ArcTangentCalculator.Compute(InputReader150.Read(Me) * InputReader002.Read(Me) / ScaleCalculator2.Calculate(Me)))
        DimensionCountWriter.Write(Me, ArcTangentCalculator.Compute(InputReader151.Read(Me) * InputReader002.Read(Me) / ScaleCalculator2.Calculate(Me)))
        OutputWriter150.Write(Me, ArcTangentCalculator.Compute(InputReader152.Read(Me) * InputReader002.Read(Me) / ScaleCalculator2.Calculate(Me)))
        ' From here the divisor becomes InputReader024 and the multiplier InputReader002.
        OutputWriter151.Write(Me, ArcTangentCalculator.Compute(InputReader153.Read(Me) * InputReader002.Read(Me) / InputReader024.Read(Me)))
        OutputWriter152.Write(Me, ArcTangentCalculator.Compute(InputReader154.Read(Me) * InputReader002.Read(Me) / InputReader024.Read(Me)))
        OutputWriter153.Write(Me, ArcTangentCalculator.Compute(InputReader155.Read(Me) * InputReader002.Read(Me) / InputReader024.Read(Me)))
        OutputWriter154.Write(Me, ArcTangentCalculator.Compute(InputReader156.Read(Me) * InputReader002.Read(Me) / InputReader024.Read(Me)))
        ' In this pair the roles are swapped: the flag-chosen factor multiplies and InputReader002
        ' divides.
        If If(StateFlagReader.Read(Me), 1, 0) = DataTables.GetInt(0) Then
            OutputWriter155.Write(Me, ArcTangentCalculator.Compute(InputReader157.Read(Me) * InputReader024.Read(Me) / InputReader002.Read(Me)))
            OutputWriter156.Write(Me, ArcTangentCalculator.Compute(InputReader158.Read(Me) * InputReader024.Read(Me) / InputReader002.Read(Me)))
        Else
            OutputWriter155.Write(Me, ArcTangentCalculator.Compute(InputReader157.Read(Me) * InputReader028.Read(Me) / InputReader002.Read(Me)))
            OutputWriter156.Write(Me, ArcTangentCalculator.Compute(InputReader158.Read(Me) * InputReader028.Read(Me) / InputReader002.Read(Me)))
        End If
        OutputWriter157.Write(Me, ArcTangentCalculator.Compute(InputReader159.Read(Me) * InputReader002.Read(Me) / InputReader024.Read(Me)))
        OutputWriter158.Write(Me, ArcTangentCalculator.Compute(InputReader160.Read(Me) * InputReader002.Read(Me) / InputReader024.Read(Me)))
        OutputWriter159.Write(Me, ArcTangentCalculator.Compute(InputReader161.Read(Me) * InputReader002.Read(Me) / InputReader024.Read(Me)))
        OutputWriter160.Write(Me, ArcTangentCalculator.Compute(InputReader162.Read(Me) * InputReader002.Read(Me) / InputReader024.Read(Me)))
        ' A writer with a different name, filled in the same way as the lines around it.
        DimensionStyleWriterA.Write(Me, ArcTangentCalculator.Compute(InputReader163.Read(Me) * InputReader002.Read(Me) / InputReader024.Read(Me)))
        OutputWriter161.Write(Me, ArcTangentCalculator.Compute(InputReader164.Read(Me) * InputReader002.Read(Me) / InputReader024.Read(Me)))
        OutputWriter162.Write(Me, ArcTangentCalculator.Compute(InputReader165.Read(Me) * InputReader002.Read(Me) / InputReader024.Read(Me)))
        OutputWriter163.Write(Me, ArcTangentCalculator.Compute(InputReader166.Read(Me) * InputReader002.Read(Me) / InputReader024.Read(Me)))
        OutputWriter164.Write(Me, ArcTangentCalculator.Compute(InputReader167.Read(Me) * InputReader002.Read(Me) / InputReader024.Read(Me)))
        OutputWriter165.Write(Me, ArcTangentCalculator.Compute(InputReader168.Read(Me) * InputReader002.Read(Me) / InputReader024.Read(Me)))
        OutputWriter166.Write(Me, ArcTangentCalculator.Compute(InputReader169.Read(Me) * InputReader002.Read(Me) / InputReader024.Read(Me)))
        ' Threshold reflection on the InputReader024-divided form, applied on its own to two
        ' outputs.
        If InputReader170.Read(Me) > DataTables.GetDouble(13) Then
            OutputWriter167.Write(Me, ArcTangentCalculator.Compute(InputReader170.Read(Me) * InputReader002.Read(Me) / InputReader024.Read(Me)))
        Else
            OutputWriter167.Write(Me, DataTables.GetDouble(31) - ArcTangentCalculator.Compute(-InputReader170.Read(Me) * InputReader002.Read(Me) / InputReader024.Read(Me)))
        End If
        If InputReader171.Read(Me) > DataTables.GetDouble(13) Then
            OutputWriter168.Write(Me, ArcTangentCalculator.Compute(InputReader171.Read(Me) * InputReader002.Read(Me) / InputReader024.Read(Me)))
        Else
            OutputWriter168.Write(Me, DataTables.GetDouble(31) - ArcTangentCalculator.Compute(-InputReader171.Read(Me) * InputReader002.Read(Me) / InputReader024.Read(Me)))
        End If
        ' Nests the flag choice around the reflection, and the flag picks the divisor,
        ' InputReader024 or InputReader028. Four possible formulas each for OutputWriter169 and
        ' OutputWriter170.
        If If(StateFlagReader.Read(Me), 1, 0) = DataTables.GetInt(0) Then
            If InputReader172.Read(Me) > DataTables.GetDouble(13) Then
                OutputWriter169.Write(Me, ArcTangentCalculator.Compute(InputReader172.Read(Me) * InputReader002.Read(Me) / InputReader024.Read(Me)))
            Else
                OutputWriter169.Write(Me, DataTables.GetDouble(31) - ArcTangentCalculator.Compute(-InputReader172.Read(Me) * InputReader002.Read(Me) / InputReader024.Read(Me)))
            End If
            If InputReader173.Read(Me) > DataTables.GetDouble(13) Then
                OutputWriter170.Write(Me, ArcTangentCalculator.Compute(InputReader173.Read(Me) * InputReader002.Read(Me) / InputReader024.Read(Me)))
            Else
                OutputWriter170.Write(Me, DataTables.GetDouble(31) - ArcTangentCalculator.Compute(-InputReader173.Read(Me) * InputReader002.Read(Me) / InputReader024.Read(Me)))
            End If
        Else
            If InputReader172.Read(Me) > DataTables.GetDouble(13) Then
                OutputWriter169.Write(Me, ArcTangentCalculator.Compute(InputReader172.Read(Me) * InputReader002.Read(Me) / InputReader028.Read(Me)))
            Else
                OutputWriter169.Write(Me, DataTables.GetDouble(31) - ArcTangentCalculator.Compute(-InputReader172.Read(Me) * InputReader002.Read(Me) / InputReader028.Read(Me)))
            End If
            If InputReader173.Read(Me) > DataTables.GetDouble(13) Then
                OutputWriter170.Write(Me, ArcTangentCalculator.Compute(InputReader173.Read(Me) * InputReader002.Read(Me) / InputReader028.Read(Me)))
            Else
                OutputWriter170.Write(Me, DataTables.GetDouble(31) - ArcTangentCalculator.Compute(-InputReader173.Read(Me) * InputReader002.Read(Me) / InputReader028.Read(Me)))
            End If
        End If
        OutputWriter171.Write(Me, ArcTangentCalculator.Compute(InputReader174.Read(Me) * InputReader002.Read(Me) / InputReader024.Read(Me)))
        OutputWriter172.Write(Me, ArcTangentCalculator.Compute(InputReader175.Read(Me) * InputReader002.Read(Me) / InputReader024.Read(Me)))
        OutputWriter173.Write(Me, ArcTangentCalculator.Compute(InputReader176.Read(Me) * InputReader002.Read(Me) / InputReader024.Read(Me)))
        OutputWriter174.Write(Me, ArcTangentCalculator.Compute(InputReader177.Read(Me) * InputReader002.Read(Me) / InputReader024.Read(Me)))
        ' These two use ScaleCalculator2 as multiplier and InputReader024 as divisor.
        OutputWriter175.Write(Me, ArcTangentCalculator.Compute(InputReader178.Read(Me) * ScaleCalculator2.Calculate(Me) / InputReader024.Read(Me)))
        OutputWriter176.Write(Me, ArcTangentCalculator.Compute(InputReader179.Read(Me) * ScaleCalculator2.Calculate(Me) / InputReader024.Read(Me)))
        ' ScaleCalculator2 is the divisor again for these two and for the flag block below.
        OutputWriter177.Write(Me, ArcTangentCalculator.Compute(InputReader180.Read(Me) * InputReader002.Read(Me) / ScaleCalculator2.Calculate(Me)))
        OutputWriter178.Write(Me, ArcTangentCalculator.Compute(InputReader181.Read(Me) * InputReader002.Read(Me) / ScaleCalculator2.Calculate(Me)))
        ' Same flag choice as before, here picking the multiplier for four arctangent outputs.
        If If(StateFlagReader.Read(Me), 1, 0) = DataTables.GetInt(0) Then
            OutputWriter179.Write(Me, ArcTangentCalculator.Compute(InputReader182.Read(Me) * InputReader024.Read(Me) / ScaleCalculator2.Calculate(Me)))
            OutputWriter180.Write(Me, ArcTangentCalculator.Compute(InputReader183.Read(Me) * InputReader024.Read(Me) / ScaleCalculator2.Calculate(Me)))
            OutputWriter181.Write(Me, ArcTangentCalculator.Compute(InputReader184.Read(Me) * InputReader024.Read(Me) / ScaleCalculator2.Calculate(Me)))
            OutputWriter182.Write(Me, ArcTangentCalculator.Compute(InputReader185.Read(Me) * InputReader024.Read(Me) / ScaleCalculator2.Calculate(Me)))
        Else
            OutputWriter179.Write(Me, ArcTangentCalculator.Compute(InputReader182.Read(Me) * InputReader028.Read(Me) / ScaleCalculator2.Calculate(Me)))
            OutputWriter180.Write(Me, ArcTangentCalculator.Compute(InputReader183.Read(Me) * InputReader028.Read(Me) / ScaleCalculator2.Calculate(Me)))
            OutputWriter181.Write(Me, ArcTangentCalculator.Compute(InputReader184.Read(Me) * InputReader028.Read(Me) / ScaleCalculator2.Calculate(Me)))
            OutputWriter182.Write(Me, ArcTangentCalculator.Compute(InputReader185.Read(Me) * InputReader028.Read(Me) / ScaleCalculator2.Calculate(Me)))
        End If
        ' Despite their names, these two writers receive arctangent values of the same form as
        ' OutputWriter177 and OutputWriter178.
        FirstDistanceWriter.Write(Me, ArcTangentCalculator.Compute(InputReader186.Read(Me) * InputReader002.Read(Me) / ScaleCalculator2.Calculate(Me)))
        SecondDistanceWriter.Write(Me, ArcTangentCalculator.Compute(InputReader187.Read(Me) * InputReader002.Read(Me) / ScaleCalculator2.Calculate(Me)))
        ' The method ends with five plain products scaled by ScaleCalculator2. Nothing follows
        ' them, so they are the last values written.
        OutputWriter183.Write(Me, InputReader188.Read(Me) * ScaleCalculator2.Calculate(Me))
        OutputWriter184.Write(Me, InputReader189.Read(Me) * ScaleCalculator2.Calculate(Me))
        OutputWriter185.Write(Me, InputReader190.Read(Me) * ScaleCalculator2.Calculate(Me))
        OutputWriter186.Write(Me, InputReader191.Read(Me) * ScaleCalculator2.Calculate(Me))
        OutputWriter187.Write(Me, InputReader192.Read(Me) * ScaleCalculator2.Calculate(Me))
    End Function

End Class
