' Updates dimension objects in a Rhino document through two variants that have the same shape but
' use different id getters, holders and setters. Each variant checks three flags read from one
' settings object, and each flag that passes runs its own guarded block: two blocks for linear
' dimensions and one for angular ones. A block looks up objects by id in the document's object
' table and casts them with TryCast to LinearDimension or AngularDimension. It stores them on this
' instance and passes converted values to setter delegates, and an integer state loop sequences
' these steps. The second linear block and the angular block each read a flag from
' InstanceHolder0152 that decides whether a further group of dimensions is handled. Exceptions
' inside a block are discarded, so later blocks still run after an earlier one fails, and both
' variants return Nothing.
Partial Public Class Last

#Region "Main"

    ''' <summary>
    ''' Runs the default set of dimension updates against doc and always returns Nothing; its
    ''' results stay on this instance through the SelfHolder and ValueSetter delegates instead of
    ''' being returned. Every lookup goes through DocumentAccess2.GetObjectTable(doc), so a doc it
    ''' cannot handle fails inside each block's Try, and the empty Catch turns that into skipping
    ''' the rest of that block.
    ''' </summary>
    Friend Function ApplyDefaultDimensionStyle(ByVal doc As Rhino.RhinoDoc) As Object
        ' Assigned from InstanceHolder0152 only inside the second linear block and tested by that
        ' block's closing case; while it is still False, that case skips the extra group of linear
        ' dimensions.
        Dim extendLinear As Boolean = False
        ' Assigned only inside the angular block; the case that tests it ends that loop with
        ' runExtra False whenever it is not True at that moment, so the extra angular group
        ' depends on the assignment step having run first.
        Dim extendAngular As Boolean = False
        Dim settings As DocumentSettings = SingletonHolder476.Invoke(SingletonHolder455.Invoke())
        ' The first linear block runs only when FlagEvaluator accepts the value SingletonSlot055
        ' reads from the settings object. The two Boolean arguments come from NumericConstants and
        ' are identical for all three checks in both methods. The check sits outside the Try, so
        ' an exception thrown here leaves the method.
        If FlagEvaluator.Evaluate(SingletonSlot055.Invoke(SingletonHolder476.Invoke(SingletonHolder455.Invoke())), NumericConstants.GetInt(2) <> 0, NumericConstants.GetInt(0) <> 0) Then
            Try
                ' The first dimension is fetched before the loop starts: the id from
                ' DimensionIdGetter01 is looked up in the object table and passed through
                ' DimensionCaster. TryCast then narrows it and yields Nothing instead of throwing
                ' when the object is not a LinearDimension, and that Nothing is stored as is.
                SelfHolder133.Invoke(Me, TryCast(DimensionCaster.Cast(DimensionFactory2.Find(DocumentAccess2.GetObjectTable(doc), DimensionIdGetter01.Invoke(Me))), Rhino.Geometry.LinearDimension))
                ' The seed comes from Morph.ResolveStateKey, and Case Else reseeds with the same
                ' call, so a state that matches no case restarts the sequence instead of ending
                ' it.
                Dim state As Integer = Global.BrariRex.BrariRex.Morph.ResolveStateKey(89)
                Do
                    ' Each pass XORs the current state with a constant before dispatch, so the
                    ' value a case assigns is the next state before this XOR, not a case label
                    ' itself.
                    state = state Xor NumericConstants.GetInt(71)
                    ' The match is on state plus 151, so Case 0 is taken for a post-XOR state of
                    ' -151 and Case 19, the exit, for -132.
                    Select Case state + 151
                        Case 0
                            ' Cases that only assign a new state do no work; they route the loop
                            ' to another case on its next pass.
                            state = -25
                        Case 1
                            state = -32
                        Case 2
                            ' Lookup cases repeat the pattern of the pre-loop lookup, each with
                            ' its own id getter and storage delegate, so a missing or non-linear
                            ' object is stored as Nothing.
                            SelfHolder141.Invoke(Me, TryCast(DimensionCaster.Cast(DimensionFactory2.Find(DocumentAccess2.GetObjectTable(doc), DimensionIdGetter05.Invoke(Me))), Rhino.Geometry.LinearDimension))
                            state = -18
                        Case 3
                            state = -30
                        Case 4
                            ' Value cases take what a SelfHolder delegate returns, pass it through
                            ' ObjectIdResolver.Resolve and SingletonSlot057, and hand the result
                            ' to a ValueSetter. If this throws, the Catch ends the block and keeps
                            ' any updates already made.
                            ValueSetter18.Invoke(Me, SingletonSlot057.Invoke(ObjectIdResolver.Resolve(SelfHolder142.Invoke(Me))))
                            state = -28
                        Case 5
                            state = -20
                        Case 6
                            ValueSetter31.Invoke(Me, SingletonSlot057.Invoke(ObjectIdResolver.Resolve(SelfHolder140.Invoke(Me))))
                            state = -26
                        Case 7
                            state = -3
                        Case 8
                            SelfHolder137.Invoke(Me, TryCast(DimensionCaster.Cast(DimensionFactory2.Find(DocumentAccess2.GetObjectTable(doc), DimensionIdGetter03.Invoke(Me))), Rhino.Geometry.LinearDimension))
                            state = -29
                        Case 9
                            state = -22
                        Case 10
                            ValueSetter30.Invoke(Me, SingletonSlot057.Invoke(ObjectIdResolver.Resolve(SelfHolder138.Invoke(Me))))
                            state = -19
                        Case 11
                            SelfHolder135.Invoke(Me, TryCast(DimensionCaster.Cast(DimensionFactory2.Find(DocumentAccess2.GetObjectTable(doc), DimensionIdGetter02.Invoke(Me))), Rhino.Geometry.LinearDimension))
                            state = -4
                        Case 12
                            state = -27
                        Case 13
                            ValueSetter35.Invoke(Me, SingletonSlot057.Invoke(ObjectIdResolver.Resolve(SelfHolder136.Invoke(Me))))
                            state = -1
                        Case 14
                            SelfHolder139.Invoke(Me, TryCast(DimensionCaster.Cast(DimensionFactory2.Find(DocumentAccess2.GetObjectTable(doc), DimensionIdGetter04.Invoke(Me))), Rhino.Geometry.LinearDimension))
                            state = -17
                        Case 15
                            state = -5
                        Case 16
                            state = -7
                        Case 17
                            ValueSetter34.Invoke(Me, SingletonSlot057.Invoke(ObjectIdResolver.Resolve(SelfHolder134.Invoke(Me))))
                            state = -6
                        Case 18
                            state = -31
                        Case 19
                            ' The only way out of this loop besides an exception.
                            Exit Do
                        Case Else
                            ' Any unmatched value reseeds the state, so dispatch starts again from
                            ' the seed.
                            state = Global.BrariRex.BrariRex.Morph.ResolveStateKey(89)
                    End Select
                Loop
            Catch ex As Exception
            End Try
        End If
        ' The second linear block, gated by the flag from SingletonSlot062, covers a longer run of
        ' linear dimensions and may add an extra group that depends on extendLinear.
        If FlagEvaluator.Evaluate(SingletonSlot062.Invoke(SingletonHolder476.Invoke(SingletonHolder455.Invoke())), NumericConstants.GetInt(2) <> 0, NumericConstants.GetInt(0) <> 0) Then
            Try
                ' This block fetches its first linear dimension before the loop, like the first
                ' block, so a wrong-typed object is stored as Nothing.
                SelfHolder143.Invoke(Me, TryCast(DimensionCaster.Cast(DimensionFactory2.Find(DocumentAccess2.GetObjectTable(doc), DimensionIdGetter06.Invoke(Me))), Rhino.Geometry.LinearDimension))
                ' Seeded from NumericConstants instead of Morph; Case Else reseeds with the same
                ' call, so unmatched states restart this loop.
                Dim state As Integer = NumericConstants.GetInt(18)
                Do
                    state = state Xor NumericConstants.GetInt(424)
                    ' Here the case labels match the XOR result directly, with no offset added.
                    Select Case state
                        Case 150
                            SelfHolder154.Invoke(Me, TryCast(DimensionCaster.Cast(DimensionFactory2.Find(DocumentAccess2.GetObjectTable(doc), DimensionIdGetter10.Invoke(Me))), Rhino.Geometry.LinearDimension))
                            state = 1
                        Case 151
                            SelfHolder163.Invoke(Me, TryCast(DimensionCaster.Cast(DimensionFactory2.Find(DocumentAccess2.GetObjectTable(doc), DimensionIdGetter13.Invoke(Me))), Rhino.Geometry.LinearDimension))
                            state = 61
                        Case 152
                            SelfHolder152.Invoke(Me, TryCast(DimensionCaster.Cast(DimensionFactory2.Find(DocumentAccess2.GetObjectTable(doc), DimensionIdGetter09.Invoke(Me))), Rhino.Geometry.LinearDimension))
                            state = 63
                        Case 153
                            ValueSetter12.Invoke(Me, SingletonSlot057.Invoke(ObjectIdResolver.Resolve(SelfHolder151.Invoke(Me))))
                            ' This next state comes from NumericConstants instead of a literal and
                            ' is XORed like any other value on the next pass.
                            state = NumericConstants.GetInt(14)
                        Case 154
                            ValueSetter15.Invoke(Me, SingletonSlot057.Invoke(ObjectIdResolver.Resolve(SelfHolder157.Invoke(Me))))
                            state = 2
                        Case 155
                            ValueSetter16.Invoke(Me, SingletonSlot057.Invoke(ObjectIdResolver.Resolve(SelfHolder162.Invoke(Me))))
                            state = 8
                        Case 156
                            SelfHolder150.Invoke(Me, TryCast(DimensionCaster.Cast(DimensionFactory2.Find(DocumentAccess2.GetObjectTable(doc), DimensionIdGetter08.Invoke(Me))), Rhino.Geometry.LinearDimension))
                            state = 6
                        Case 157
                            SelfHolder161.Invoke(Me, TryCast(DimensionCaster.Cast(DimensionFactory2.Find(DocumentAccess2.GetObjectTable(doc), DimensionIdGetter12.Invoke(Me))), Rhino.Geometry.LinearDimension))
                            state = 4
                        Case 158
                            ValueSetter14.Invoke(Me, SingletonSlot057.Invoke(ObjectIdResolver.Resolve(SelfHolder155.Invoke(Me))))
                            state = 62
                        Case 159
                            ' Captures the flag that case 166 tests; if case 166 were reached
                            ' first, extendLinear would still be False and the extra group would
                            ' be skipped.
                            extendLinear = InstanceHolder0152.Invoke(Me)
                            state = 57
                        Case 160
                            ValueSetter13.Invoke(Me, SingletonSlot057.Invoke(ObjectIdResolver.Resolve(SelfHolder153.Invoke(Me))))
                            state = 9
                        Case 161
                            SelfHolder156.Invoke(Me, TryCast(DimensionCaster.Cast(DimensionFactory2.Find(DocumentAccess2.GetObjectTable(doc), DimensionIdGetter11.Invoke(Me))), Rhino.Geometry.LinearDimension))
                            state = 5
                        Case 162
                            ValueSetter17.Invoke(Me, SingletonSlot057.Invoke(ObjectIdResolver.Resolve(SelfHolder164.Invoke(Me))))
                            state = 0
                        Case 163
                            ValueSetter10.Invoke(Me, SingletonSlot057.Invoke(ObjectIdResolver.Resolve(SelfHolder144.Invoke(Me))))
                            state = 59
                        Case 164
                            SelfHolder145.Invoke(Me, TryCast(DimensionCaster.Cast(DimensionFactory2.Find(DocumentAccess2.GetObjectTable(doc), DimensionIdGetter07.Invoke(Me))), Rhino.Geometry.LinearDimension))
                            state = 58
                        Case 165
                            ValueSetter11.Invoke(Me, SingletonSlot057.Invoke(ObjectIdResolver.Resolve(SelfHolder146.Invoke(Me))))
                            state = 3
                        Case 166
                            ' The extra group of linear dimensions is handled only when
                            ' extendLinear is True; in both branches this case then ends the outer
                            ' loop.
                            If extendLinear Then
                                SelfHolder168.Invoke(Me, TryCast(DimensionCaster.Cast(DimensionFactory2.Find(DocumentAccess2.GetObjectTable(doc), DimensionIdGetter14.Invoke(Me))), Rhino.Geometry.LinearDimension))
                                ' The inner loop has its own seed, XOR constant and Case Else
                                ' reseed, but the same dispatch shape as the outer loop.
                                Dim innerState As Integer = NumericConstants.GetInt(122)
                                Do
                                    innerState = innerState Xor NumericConstants.GetInt(344)
                                    Select Case innerState
                                        Case 154
                                            ' Inner lookup and value cases use the same lookup,
                                            ' TryCast and resolve-and-convert chains as the outer
                                            ' loop, with their own delegates.
                                            SelfHolder170.Invoke(Me, TryCast(DimensionCaster.Cast(DimensionFactory2.Find(DocumentAccess2.GetObjectTable(doc), DimensionIdGetter15.Invoke(Me))), Rhino.Geometry.LinearDimension))
                                            innerState = 48
                                        Case 155
                                            ValueSetter04.Invoke(Me, SingletonSlot057.Invoke(ObjectIdResolver.Resolve(SelfHolder171.Invoke(Me))))
                                            innerState = 54
                                        Case 156
                                            ValueSetter03.Invoke(Me, SingletonSlot057.Invoke(ObjectIdResolver.Resolve(SelfHolder169.Invoke(Me))))
                                            innerState = 10
                                        Case 157
                                            ValueSetter05.Invoke(Me, SingletonSlot057.Invoke(ObjectIdResolver.Resolve(SelfHolder176.Invoke(Me))))
                                            innerState = 53
                                        Case 158
                                            innerState = 60
                                        Case 159
                                            innerState = 15
                                        Case 160
                                            innerState = 50
                                        Case 161
                                            innerState = 61
                                        Case 162
                                            innerState = 9
                                        Case 163
                                            innerState = 49
                                        Case 164
                                            SelfHolder175.Invoke(Me, TryCast(DimensionCaster.Cast(DimensionFactory2.Find(DocumentAccess2.GetObjectTable(doc), DimensionIdGetter16.Invoke(Me))), Rhino.Geometry.LinearDimension))
                                            innerState = 51
                                        Case 165
                                            innerState = 14
                                        Case 166
                                            innerState = 8
                                        Case 167
                                            SelfHolder177.Invoke(Me, TryCast(DimensionCaster.Cast(DimensionFactory2.Find(DocumentAccess2.GetObjectTable(doc), DimensionIdGetter17.Invoke(Me))), Rhino.Geometry.LinearDimension))
                                            innerState = 52
                                        Case 168
                                            ValueSetter06.Invoke(Me, SingletonSlot057.Invoke(ObjectIdResolver.Resolve(SelfHolder178.Invoke(Me))))
                                            innerState = NumericConstants.GetInt(24)
                                        Case 169
                                            ' Leaves only the inner loop; the Exit Do after End If
                                            ' then leaves the outer one.
                                            Exit Do
                                        Case Else
                                            innerState = NumericConstants.GetInt(122)
                                    End Select
                                Loop
                            End If
                            ' Ends the outer loop whether or not the extra group ran, so case 166
                            ' is the last step of this block.
                            Exit Do
                        Case Else
                            ' An unmatched state restarts the outer loop from its NumericConstants
                            ' seed.
                            state = NumericConstants.GetInt(18)
                    End Select
                Loop
            Catch ex As Exception
            End Try
        End If
        ' The angular block, gated by the flag from SingletonSlot067, works on AngularDimension
        ' objects, and its setters go through SingletonSlot069, which takes a second argument from
        ' a LinkedIdGetter.
        If FlagEvaluator.Evaluate(SingletonSlot067.Invoke(SingletonHolder476.Invoke(SingletonHolder455.Invoke())), NumericConstants.GetInt(2) <> 0, NumericConstants.GetInt(0) <> 0) Then
            Try
                ' TryCast to AngularDimension here, so a linear or other object found under this
                ' id is stored as Nothing.
                SelfHolder182.Invoke(Me, TryCast(DimensionCaster.Cast(DimensionFactory2.Find(DocumentAccess2.GetObjectTable(doc), DimensionIdGetter18.Invoke(Me))), Rhino.Geometry.AngularDimension))
                ' Set at the loop's exits: case 161 sets it True and the extendAngular check in
                ' case 152 sets it False. It decides whether the extra angular group after the
                ' loop runs.
                Dim runExtra As Boolean = False
                Dim state As Integer = NumericConstants.GetInt(5)
                Do
                    state = state Xor NumericConstants.GetInt(325)
                    Select Case state
                        Case 152
                            ' Ends the loop with no extra group when extendAngular is False at
                            ' this point; otherwise routing continues to the next state.
                            If Not extendAngular Then
                                runExtra = False
                                Exit Do
                            End If
                            state = 60
                        Case 153
                            state = 3
                        Case 154
                            state = 2
                        Case 155
                            state = NumericConstants.GetInt(175)
                        Case 156
                            state = 0
                        Case 157
                            SelfHolder184.Invoke(Me, TryCast(DimensionCaster.Cast(DimensionFactory2.Find(DocumentAccess2.GetObjectTable(doc), DimensionIdGetter19.Invoke(Me))), Rhino.Geometry.AngularDimension))
                            state = 6
                        Case 158
                            ' Angular value cases pass both the resolved value and an id from a
                            ' LinkedIdGetter to SingletonSlot069 before handing the result to the
                            ' ValueSetter.
                            ValueSetter36.Invoke(Me, SingletonSlot069.Invoke(ObjectIdResolver.Resolve(SelfHolder183.Invoke(Me)), LinkedIdGetter1.Invoke(Me)))
                            state = 1
                        Case 159
                            ' Reads the same InstanceHolder0152 value that the linear block uses,
                            ' but into extendAngular, which case 152 tests.
                            extendAngular = InstanceHolder0152.Invoke(Me)
                            state = 5
                        Case 160
                            ValueSetter37.Invoke(Me, SingletonSlot069.Invoke(ObjectIdResolver.Resolve(SelfHolder185.Invoke(Me)), LinkedIdGetter2.Invoke(Me)))
                            state = 7
                        Case 161
                            ' The only path that sets runExtra True; it also ends the loop.
                            runExtra = True
                            Exit Do
                        Case Else
                            state = NumericConstants.GetInt(5)
                    End Select
                Loop
                ' The extra angular group runs after the loop but still inside the Try, so a
                ' failure here is discarded as well.
                If runExtra Then
                    SelfHolder190.Invoke(Me, TryCast(DimensionCaster.Cast(DimensionFactory2.Find(DocumentAccess2.GetObjectTable(doc), DimensionIdGetter20.Invoke(Me))), Rhino.Geometry.AngularDimension))
                    ' This inner loop is seeded with ResolveStateKey(73), and its Case Else
                    ' reseeds with the same call.
                    Dim innerState As Integer = Global.BrariRex.BrariRex.Morph.ResolveStateKey(73)
                    Do
                        innerState = innerState Xor NumericConstants.GetInt(71)
                        Select Case innerState
                            Case -154
                                innerState = -1
                            Case -153
                                innerState = -3
                            Case -152
                                ' This next state comes from ResolveStateKey with a different
                                ' argument than the seed, and it is XORed on the next pass like
                                ' any literal.
                                innerState = Global.BrariRex.BrariRex.Morph.ResolveStateKey(84)
                            Case -151
                                SelfHolder192.Invoke(Me, TryCast(DimensionCaster.Cast(DimensionFactory2.Find(DocumentAccess2.GetObjectTable(doc), DimensionIdGetter21.Invoke(Me))), Rhino.Geometry.AngularDimension))
                                innerState = -2
                            Case -150
                                innerState = -5
                            Case -149
                                ValueSetter38.Invoke(Me, SingletonSlot069.Invoke(ObjectIdResolver.Resolve(SelfHolder191.Invoke(Me)), LinkedIdGetter5.Invoke(Me)))
                                innerState = -16
                            Case -148
                                ValueSetter39.Invoke(Me, SingletonSlot069.Invoke(ObjectIdResolver.Resolve(SelfHolder193.Invoke(Me)), LinkedIdGetter6.Invoke(Me)))
                                innerState = -4
                            Case -147
                                ' The only exit of the extra angular loop besides an exception.
                                Exit Do
                            Case Else
                                ' Unmatched values reseed this inner loop from
                                ' ResolveStateKey(73).
                                innerState = Global.BrariRex.BrariRex.Morph.ResolveStateKey(73)
                        End Select
                    Loop
                End If
            Catch ex As Exception
            End Try
        End If
        ' Always Nothing; callers read their results from the state left on this instance.
        Return Nothing
    End Function

    ''' <summary>
    ''' Runs the same three-block sequence as ApplyDefaultDimensionStyle with the same flag checks
    ''' and the same InstanceHolder0152 flag. None of its id getters, SelfHolder or ValueSetter
    ''' delegates appear in that method, and one value goes through InstanceHolder0013 instead of a
    ''' ValueSetter.
    ''' </summary>
    Friend Function ApplyAlternateDimensionStyle(ByVal doc As Rhino.RhinoDoc) As Object
        ' Assigned inside the second linear block and tested by its closing case 170; while False,
        ' that case skips the extra linear group.
        Dim extendLinear As Boolean = False
        ' Assigned only inside the angular block; its check there ends the loop without the extra
        ' group whenever it is not yet True.
        Dim extendAngular As Boolean = False
        Dim settings As DocumentSettings = SingletonHolder476.Invoke(SingletonHolder455.Invoke())
        ' The same SingletonSlot055 gate as the first block of the default method; the check sits
        ' outside the Try, so it can throw out of the method.
        If FlagEvaluator.Evaluate(SingletonSlot055.Invoke(SingletonHolder476.Invoke(SingletonHolder455.Invoke())), NumericConstants.GetInt(2) <> 0, NumericConstants.GetInt(0) <> 0) Then
            Try
                ' Fetches the first linear dimension before the loop, storing Nothing when the
                ' found object is not a LinearDimension.
                SelfHolder195.Invoke(Me, TryCast(DimensionCaster.Cast(DimensionFactory2.Find(DocumentAccess2.GetObjectTable(doc), DimensionIdGetter22.Invoke(Me))), Rhino.Geometry.LinearDimension))
                ' Seeded from ResolveStateKey(77), and reseeded by the same call in Case Else.
                Dim state As Integer = Global.BrariRex.BrariRex.Morph.ResolveStateKey(77)
                Do
                    state = state Xor NumericConstants.GetInt(344)
                    ' The offset is 153 here, so Case 0 matches a post-XOR state of -153 and Case
                    ' 19, the exit, -134.
                    Select Case state + 153
                        Case 0
                            ValueSetter33.Invoke(Me, SingletonSlot057.Invoke(ObjectIdResolver.Resolve(SelfHolder202.Invoke(Me))))
                            state = -3
                        Case 1
                            ' This next state comes from PrintPrepForm.MapStateCode instead of a
                            ' literal and is XORed like the others on the next pass.
                            state = PrintPrepForm.MapStateCode(125)
                        Case 2
                            state = -29
                        Case 3
                            state = -25
                        Case 4
                            state = -8
                        Case 5
                            state = -19
                        Case 6
                            SelfHolder197.Invoke(Me, TryCast(DimensionCaster.Cast(DimensionFactory2.Find(DocumentAccess2.GetObjectTable(doc), DimensionIdGetter23.Invoke(Me))), Rhino.Geometry.LinearDimension))
                            state = -31
                        Case 7
                            state = -14
                        Case 8
                            state = -20
                        Case 9
                            ValueSetter02.Invoke(Me, SingletonSlot057.Invoke(ObjectIdResolver.Resolve(SelfHolder198.Invoke(Me))))
                            state = -6
                        Case 10
                            state = -17
                        Case 11
                            SelfHolder201.Invoke(Me, TryCast(DimensionCaster.Cast(DimensionFactory2.Find(DocumentAccess2.GetObjectTable(doc), DimensionIdGetter25.Invoke(Me))), Rhino.Geometry.LinearDimension))
                            state = -5
                        Case 12
                            ValueSetter32.Invoke(Me, SingletonSlot057.Invoke(ObjectIdResolver.Resolve(SelfHolder200.Invoke(Me))))
                            state = -1
                        Case 13
                            state = -27
                        Case 14
                            state = -26
                        Case 15
                            ValueSetter27.Invoke(Me, SingletonSlot057.Invoke(ObjectIdResolver.Resolve(SelfHolder204.Invoke(Me))))
                            state = -28
                        Case 16
                            SelfHolder203.Invoke(Me, TryCast(DimensionCaster.Cast(DimensionFactory2.Find(DocumentAccess2.GetObjectTable(doc), DimensionIdGetter26.Invoke(Me))), Rhino.Geometry.LinearDimension))
                            state = -4
                        Case 17
                            ValueSetter01.Invoke(Me, SingletonSlot057.Invoke(ObjectIdResolver.Resolve(SelfHolder196.Invoke(Me))))
                            state = -2
                        Case 18
                            SelfHolder199.Invoke(Me, TryCast(DimensionCaster.Cast(DimensionFactory2.Find(DocumentAccess2.GetObjectTable(doc), DimensionIdGetter24.Invoke(Me))), Rhino.Geometry.LinearDimension))
                            state = -32
                        Case 19
                            ' The only exit of this loop besides an exception.
                            Exit Do
                        Case Else
                            state = Global.BrariRex.BrariRex.Morph.ResolveStateKey(77)
                    End Select
                Loop
            Catch ex As Exception
            End Try
        End If
        ' The second linear block is gated by the flag from SingletonSlot062 and may add an extra
        ' linear group depending on extendLinear.
        If FlagEvaluator.Evaluate(SingletonSlot062.Invoke(SingletonHolder476.Invoke(SingletonHolder455.Invoke())), NumericConstants.GetInt(2) <> 0, NumericConstants.GetInt(0) <> 0) Then
            Try
                SelfHolder205.Invoke(Me, TryCast(DimensionCaster.Cast(DimensionFactory2.Find(DocumentAccess2.GetObjectTable(doc), DimensionIdGetter27.Invoke(Me))), Rhino.Geometry.LinearDimension))
                ' Seeded from NumericConstants, and reseeded by the same call in Case Else.
                Dim state As Integer = NumericConstants.GetInt(4)
                Do
                    state = state Xor NumericConstants.GetInt(424)
                    Select Case state
                        Case 154
                            ' Captures the flag that case 170 tests; it must run before case 170
                            ' for the extra group to be handled.
                            extendLinear = InstanceHolder0152.Invoke(Me)
                            state = 53
                        Case 155
                            SelfHolder226.Invoke(Me, TryCast(DimensionCaster.Cast(DimensionFactory2.Find(DocumentAccess2.GetObjectTable(doc), DimensionIdGetter33.Invoke(Me))), Rhino.Geometry.LinearDimension))
                            ' This next state comes from NumericConstants instead of a literal.
                            state = NumericConstants.GetInt(393)
                        Case 156
                            ValueSetter26.Invoke(Me, SingletonSlot057.Invoke(ObjectIdResolver.Resolve(SelfHolder229.Invoke(Me))))
                            state = 5
                        Case 157
                            ValueSetter19.Invoke(Me, SingletonSlot057.Invoke(ObjectIdResolver.Resolve(SelfHolder206.Invoke(Me))))
                            state = 58
                        Case 158
                            ValueSetter22.Invoke(Me, SingletonSlot057.Invoke(ObjectIdResolver.Resolve(SelfHolder215.Invoke(Me))))
                            state = 61
                        Case 159
                            SelfHolder228.Invoke(Me, TryCast(DimensionCaster.Cast(DimensionFactory2.Find(DocumentAccess2.GetObjectTable(doc), DimensionIdGetter34.Invoke(Me))), Rhino.Geometry.LinearDimension))
                            state = 3
                        Case 160
                            SelfHolder221.Invoke(Me, TryCast(DimensionCaster.Cast(DimensionFactory2.Find(DocumentAccess2.GetObjectTable(doc), DimensionIdGetter32.Invoke(Me))), Rhino.Geometry.LinearDimension))
                            state = 60
                        Case 161
                            ValueSetter20.Invoke(Me, SingletonSlot057.Invoke(ObjectIdResolver.Resolve(SelfHolder208.Invoke(Me))))
                            state = 56
                        Case 162
                            SelfHolder219.Invoke(Me, TryCast(DimensionCaster.Cast(DimensionFactory2.Find(DocumentAccess2.GetObjectTable(doc), DimensionIdGetter31.Invoke(Me))), Rhino.Geometry.LinearDimension))
                            state = 59
                        Case 163
                            ValueSetter24.Invoke(Me, SingletonSlot057.Invoke(ObjectIdResolver.Resolve(SelfHolder222.Invoke(Me))))
                            state = 4
                        Case 164
                            ValueSetter23.Invoke(Me, SingletonSlot057.Invoke(ObjectIdResolver.Resolve(SelfHolder220.Invoke(Me))))
                            state = 63
                        Case 165
                            SelfHolder207.Invoke(Me, TryCast(DimensionCaster.Cast(DimensionFactory2.Find(DocumentAccess2.GetObjectTable(doc), DimensionIdGetter28.Invoke(Me))), Rhino.Geometry.LinearDimension))
                            state = 62
                        Case 166
                            ValueSetter21.Invoke(Me, SingletonSlot057.Invoke(ObjectIdResolver.Resolve(SelfHolder213.Invoke(Me))))
                            state = 55
                        Case 167
                            SelfHolder212.Invoke(Me, TryCast(DimensionCaster.Cast(DimensionFactory2.Find(DocumentAccess2.GetObjectTable(doc), DimensionIdGetter29.Invoke(Me))), Rhino.Geometry.LinearDimension))
                            state = 57
                        Case 168
                            SelfHolder214.Invoke(Me, TryCast(DimensionCaster.Cast(DimensionFactory2.Find(DocumentAccess2.GetObjectTable(doc), DimensionIdGetter30.Invoke(Me))), Rhino.Geometry.LinearDimension))
                            state = 1
                        Case 169
                            ValueSetter25.Invoke(Me, SingletonSlot057.Invoke(ObjectIdResolver.Resolve(SelfHolder227.Invoke(Me))))
                            state = 0
                        Case 170
                            ' The extra linear group runs only when extendLinear is True, and case
                            ' 170 then ends the outer loop either way.
                            If extendLinear Then
                                SelfHolder233.Invoke(Me, TryCast(DimensionCaster.Cast(DimensionFactory2.Find(DocumentAccess2.GetObjectTable(doc), DimensionIdGetter35.Invoke(Me))), Rhino.Geometry.LinearDimension))
                                ' The inner loop is seeded from ResolveStateKey(78) and reseeded
                                ' by the same call on unmatched values.
                                Dim innerState As Integer = Global.BrariRex.BrariRex.Morph.ResolveStateKey(78)
                                Do
                                    innerState = innerState Xor NumericConstants.GetInt(115)
                                    Select Case innerState
                                        Case -159
                                            innerState = -8
                                        Case -158
                                            innerState = -7
                                        Case -157
                                            ValueSetter09.Invoke(Me, SingletonSlot057.Invoke(ObjectIdResolver.Resolve(SelfHolder241.Invoke(Me))))
                                            innerState = -3
                                        Case -156
                                            SelfHolder242.Invoke(Me, TryCast(DimensionCaster.Cast(DimensionFactory2.Find(DocumentAccess2.GetObjectTable(doc), DimensionIdGetter38.Invoke(Me))), Rhino.Geometry.LinearDimension))
                                            innerState = -5
                                        Case -155
                                            ValueSetter08.Invoke(Me, SingletonSlot057.Invoke(ObjectIdResolver.Resolve(SelfHolder236.Invoke(Me))))
                                            innerState = -10
                                        Case -154
                                            innerState = -1
                                        Case -153
                                            innerState = -14
                                        Case -152
                                            ValueSetter07.Invoke(Me, SingletonSlot057.Invoke(ObjectIdResolver.Resolve(SelfHolder234.Invoke(Me))))
                                            ' This next state comes from
                                            ' NewMorphScriptable.MapStateCode and is XORed on the
                                            ' next pass like any other value.
                                            innerState = Global.BrariRex.BrariRex.NewMorphScriptable.MapStateCode(94)
                                        Case -151
                                            innerState = -20
                                        Case -150
                                            innerState = -9
                                        Case -149
                                            SelfHolder240.Invoke(Me, TryCast(DimensionCaster.Cast(DimensionFactory2.Find(DocumentAccess2.GetObjectTable(doc), DimensionIdGetter37.Invoke(Me))), Rhino.Geometry.LinearDimension))
                                            innerState = -6
                                        Case -148
                                            innerState = -15
                                        Case -147
                                            SelfHolder235.Invoke(Me, TryCast(DimensionCaster.Cast(DimensionFactory2.Find(DocumentAccess2.GetObjectTable(doc), DimensionIdGetter36.Invoke(Me))), Rhino.Geometry.LinearDimension))
                                            innerState = -2
                                        Case -146
                                            ' This step stores its value through
                                            ' InstanceHolder0013 instead of a ValueSetter
                                            ' delegate, after the same resolve-and-convert chain.
                                            InstanceHolder0013.Invoke(Me, SingletonSlot057.Invoke(ObjectIdResolver.Resolve(SelfHolder243.Invoke(Me))))
                                            innerState = -11
                                        Case -145
                                            innerState = -12
                                        Case -144
                                            ' Leaves only the inner loop; the Exit Do after End If
                                            ' leaves the outer one.
                                            Exit Do
                                        Case Else
                                            innerState = Global.BrariRex.BrariRex.Morph.ResolveStateKey(78)
                                    End Select
                                Loop
                            End If
                            ' Ends the outer loop whether or not the extra group ran.
                            Exit Do
                        Case Else
                            state = NumericConstants.GetInt(4)
                    End Select
                Loop
            Catch ex As Exception
            End Try
        End If
        ' The angular block, gated by the flag from SingletonSlot067, uses SingletonSlot069 with
        ' LinkedIdGetter ids for its setters.
        If FlagEvaluator.Evaluate(SingletonSlot067.Invoke(SingletonHolder476.Invoke(SingletonHolder455.Invoke())), NumericConstants.GetInt(2) <> 0, NumericConstants.GetInt(0) <> 0) Then
            Try
                ' TryCast to AngularDimension, so any other object type found under this id is
                ' stored as Nothing.
                SelfHolder247.Invoke(Me, TryCast(DimensionCaster.Cast(DimensionFactory2.Find(DocumentAccess2.GetObjectTable(doc), DimensionIdGetter39.Invoke(Me))), Rhino.Geometry.AngularDimension))
                Dim runExtra As Boolean = False
                ' Seeded from NewMorphScriptable.MapStateCode(92), and Case Else reseeds with the
                ' same call.
                Dim state As Integer = Global.BrariRex.BrariRex.NewMorphScriptable.MapStateCode(92)
                Do
                    state = state Xor NumericConstants.GetInt(232)
                    Select Case state
                        Case -152
                            ' Ends the loop without the extra group when extendAngular is still
                            ' False here.
                            If Not extendAngular Then
                                runExtra = False
                                Exit Do
                            End If
                            state = -23
                        Case -151
                            ' Captures the InstanceHolder0152 value that case -152 tests.
                            extendAngular = InstanceHolder0152.Invoke(Me)
                            state = -16
                        Case -150
                            SelfHolder249.Invoke(Me, TryCast(DimensionCaster.Cast(DimensionFactory2.Find(DocumentAccess2.GetObjectTable(doc), DimensionIdGetter40.Invoke(Me))), Rhino.Geometry.AngularDimension))
                            ' This next state comes from ResolveStateKey(79) instead of a literal.
                            state = Global.BrariRex.BrariRex.Morph.ResolveStateKey(79)
                        Case -149
                            state = -14
                        Case -148
                            ValueSetter28.Invoke(Me, SingletonSlot069.Invoke(ObjectIdResolver.Resolve(SelfHolder248.Invoke(Me)), LinkedIdGetter3.Invoke(Me)))
                            state = -13
                        Case -147
                            state = -12
                        Case -146
                            state = -9
                        Case -145
                            ValueSetter29.Invoke(Me, SingletonSlot069.Invoke(ObjectIdResolver.Resolve(SelfHolder250.Invoke(Me)), LinkedIdGetter4.Invoke(Me)))
                            state = -24
                        Case -144
                            state = -15
                        Case -143
                            ' The only path that sets runExtra True; it also ends the loop.
                            runExtra = True
                            Exit Do
                        Case Else
                            state = Global.BrariRex.BrariRex.NewMorphScriptable.MapStateCode(92)
                    End Select
                Loop
                ' The extra angular group runs inside the Try, so its exceptions are discarded
                ' along with the rest of the block.
                If runExtra Then
                    SelfHolder255.Invoke(Me, TryCast(DimensionCaster.Cast(DimensionFactory2.Find(DocumentAccess2.GetObjectTable(doc), DimensionIdGetter41.Invoke(Me))), Rhino.Geometry.AngularDimension))
                    ' The inner loop is seeded from NumericConstants and reseeded by the same call
                    ' in Case Else.
                    Dim innerState As Integer = NumericConstants.GetInt(139)
                    Do
                        innerState = innerState Xor NumericConstants.GetInt(195)
                        Select Case innerState
                            Case 158
                                ValueSetter40.Invoke(Me, SingletonSlot069.Invoke(ObjectIdResolver.Resolve(SelfHolder256.Invoke(Me)), LinkedIdGetter7.Invoke(Me)))
                                innerState = 8
                            Case 159
                                innerState = 51
                            Case 160
                                innerState = NumericConstants.GetInt(393)
                            Case 161
                                ValueSetter41.Invoke(Me, SingletonSlot069.Invoke(ObjectIdResolver.Resolve(SelfHolder258.Invoke(Me)), LinkedIdGetter8.Invoke(Me)))
                                innerState = 53
                            Case 162
                                innerState = 50
                            Case 163
                                innerState = 9
                            Case 164
                                SelfHolder257.Invoke(Me, TryCast(DimensionCaster.Cast(DimensionFactory2.Find(DocumentAccess2.GetObjectTable(doc), DimensionIdGetter42.Invoke(Me))), Rhino.Geometry.AngularDimension))
                                innerState = 55
                            Case 165
                                ' The only exit of this inner loop besides an exception.
                                Exit Do
                            Case Else
                                innerState = NumericConstants.GetInt(139)
                        End Select
                    Loop
                End If
            Catch ex As Exception
            End Try
        End If
        ' Always Nothing; the updates live on this instance and in the document objects the
        ' setters reach.
        Return Nothing
    End Function

#End Region

End Class
