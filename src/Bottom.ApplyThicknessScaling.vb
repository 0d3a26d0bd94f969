' Rescales the stored dimensions of a bottom to a shoe last, and picks which curve designer builds
' its curves. ApplyThicknessScaling reads a thickness ratio, two scale factors and a last measure
' from the given last. It then runs a state-driven sequence of blocks, and each block rewrites a
' few values on this instance through paired getter and setter delegates. DesignCurves classifies
' the active bottom by its curve kind and passes the document to the primary or the secondary
' designer delegate. Both methods step through integer cursors that are XORed with values from
' NumericConstants and turned into jump indices, so the order of steps is set by those numbers
' rather than by the layout of the code.
Partial Public Class Bottom

    ''' <summary>
    ''' Values are rescaled in place. The method ends only at index 22 of the main switch, which
    ''' writes value 54 and returns. An index outside 0 to 22 restarts at L2 and recomputes the
    ''' starting cursor.
    ''' </summary>
    Friend Sub ApplyThicknessScaling(ByVal shoeLast As Last)
        ' Only the setup code at L40 and L41 assigns these four values. A scaling block that runs
        ' before setup sees the VB default of 0, and Double division by zero gives Infinity or NaN
        ' rather than throwing.
        Dim thicknessRatio, baseScale, curveScale, lastMeasure As Double
        ' Main cursor: L0 XORs it into stateMixed, L51 copies the result back, and L1 adds 131 to
        ' get the index switched on at L49. So a mixed value of -131 selects index 0 (L3), and
        ' -109 selects index 22.
        Dim state As Integer
        Dim stateMixed As Integer
        Dim stateIndex As Integer
        ' Cursor for the inner steps at L4 to L13, with an offset of 146. A mixed value of -146
        ' gives index 0 (L7), and -141 gives index 5, which hands control back to the main cursor.
        Dim innerState As Integer
        Dim innerMixed As Integer
        Dim innerIndex As Integer
        ' These carry the value 02 update from L7 to L43, so the setter runs as a separate step.
        Dim target As Bottom
        Dim newValue As Double
        ' Each of these drives a Select loop (L41, L23, L37) that XORs its cursor on every pass
        ' and leaves only through its exit case.
        Dim setupState As Integer
        Dim loopState As Integer
        Dim tailState As Integer
        GoTo L2
L0:
        stateMixed = state Xor NumericConstants.GetInt(238)
        GoTo L51
L1:
        stateIndex = state + 131
        GoTo L49
L2:
        ' Seeds the main cursor, both at entry and whenever L49 gets an index outside 0 to 22.
        state = MaterialThicknesses.ComputeOffset(149)
        GoTo L0
L3:
        ' Measured form: the value passes through Measure, is multiplied by thicknessRatio and is
        ' divided by curveScale or baseScale. For example, a measure of 10 with ratio 2 and
        ' curveScale 4 stores 5.
        SetBottomValue01.Invoke(Me, GeometryMeasurer.Measure(GetBottomValue01.Invoke(Me)) * thicknessRatio / curveScale)
        GoTo L6
L4:
        innerMixed = innerState Xor NumericConstants.GetInt(536)
        GoTo L47
L5:
        innerIndex = innerState + 146
        GoTo L45
L6:
        ' Entry to the inner steps: L4 mixes the code, and L5 offsets it by 146 before the switch
        ' at L45.
        innerState = PrintPrepForm.MapStateCode(125)
        GoTo L4
L7:
        target = Me
        newValue = GeometryMeasurer.Measure(GetBottomValue02.Invoke(Me)) * thicknessRatio / baseScale
        GoTo L43
L8:
        innerState = -4
        GoTo L4
L9:
        innerState = -3
        GoTo L4
L10:
        SetBottomValue03.Invoke(Me, GeometryMeasurer.Measure(GetBottomValue03.Invoke(Me)) * thicknessRatio / baseScale)
        ' Inner index 2 writes value 03, then reseeds the inner cursor from a mapping call instead
        ' of a literal.
        innerState = Global.BrariRex.BrariRex.NewMorphScriptable.MapStateCode(88)
        GoTo L4
L11:
        ' Inner index 3 is the only inner step that also changes the main cursor. Once the inner
        ' loop exits through index 5, the main sequence resumes at a different block.
        state = Global.BrariRex.BrariRex.DeactivatebravoTor.SelectConstant(121)
        innerState = -2
        GoTo L4
L12:
        innerState = -29
        GoTo L4
L13:
        GoTo L0
L14:
        ' Plain form: the value is divided by lastMeasure and stored back without passing through
        ' GeometryMeasurer.
        SetBottomValue04.Invoke(Me, GetBottomValue04.Invoke(Me) / lastMeasure)
        SetBottomValue05.Invoke(Me, GeometryMeasurer.Measure(GetBottomValue05.Invoke(Me)) * thicknessRatio / baseScale)
        ' Each block ends by writing a literal to state. L0 XORs it again, so -243 is not itself
        ' the next index.
        state = -243
        GoTo L0
L15:
        SetBottomValue06.Invoke(Me, GeometryMeasurer.Measure(GetBottomValue06.Invoke(Me)) * thicknessRatio / baseScale)
        SetBottomValue07.Invoke(Me, GeometryMeasurer.Measure(GetBottomValue07.Invoke(Me)) * thicknessRatio / curveScale)
        state = -245
        GoTo L0
L16:
        SetBottomValue08.Invoke(Me, GetBottomValue08.Invoke(Me) / thicknessRatio)
        SetBottomValue09.Invoke(Me, GetBottomValue09.Invoke(Me) / baseScale)
        ' Inverse measured form: the measure is multiplied by baseScale and divided by
        ' thicknessRatio. For example, a measure of 8 with baseScale 3 and ratio 2 stores 12.
        SetBottomValue10.Invoke(Me, GeometryMeasurer.Measure(GetBottomValue10.Invoke(Me)) * baseScale / thicknessRatio)
        state = -241
        GoTo L0
L17:
        SetBottomValue11.Invoke(Me, GetBottomValue11.Invoke(Me) / baseScale)
        SetBottomValue12.Invoke(Me, GetBottomValue12.Invoke(Me) / baseScale)
        SetBottomValue13.Invoke(Me, GetBottomValue13.Invoke(Me) / curveScale)
        state = -11
        GoTo L0
L18:
        SetBottomValue14.Invoke(Me, GetBottomValue14.Invoke(Me) / baseScale)
        SetBottomValue15.Invoke(Me, GetBottomValue15.Invoke(Me) / baseScale)
        state = -248
        GoTo L0
L19:
        SetBottomValue16.Invoke(Me, GetBottomValue16.Invoke(Me) / curveScale)
        SetBottomValue17.Invoke(Me, GetBottomValue17.Invoke(Me) / baseScale)
        SetBottomValue18.Invoke(Me, GetBottomValue18.Invoke(Me) / curveScale)
        state = -252
        GoTo L0
L20:
        SetBottomValue19.Invoke(Me, GeometryMeasurer.Measure(GetBottomValue19.Invoke(Me)) * baseScale / thicknessRatio)
        SetBottomValue20.Invoke(Me, GetBottomValue20.Invoke(Me) / baseScale)
        state = -244
        GoTo L0
L21:
        SetBottomValue21.Invoke(Me, GeometryMeasurer.Measure(GetBottomValue21.Invoke(Me)) * thicknessRatio / curveScale)
        SetBottomValue22.Invoke(Me, GeometryMeasurer.Measure(GetBottomValue22.Invoke(Me)) * thicknessRatio / curveScale)
        state = -230
        GoTo L0
L22:
        SetBottomValue23.Invoke(Me, GeometryMeasurer.Measure(GetBottomValue23.Invoke(Me)) * thicknessRatio / baseScale)
        GoTo L24
L23:
        ' Cases 150 and 151 write values 24 and 25, case 148 also sets the main cursor, and case
        ' 153 leaves through L25 to L0.
        loopState = loopState Xor NumericConstants.GetInt(214)
        Select Case loopState
            Case 148
                state = -242
                loopState = 10
                GoTo L23
            Case 149
                loopState = 5
                GoTo L23
            Case 150
                SetBottomValue24.Invoke(Me, GeometryMeasurer.Measure(GetBottomValue24.Invoke(Me)) * thicknessRatio / baseScale)
                loopState = 7
                GoTo L23
            Case 151
                SetBottomValue25.Invoke(Me, GeometryMeasurer.Measure(GetBottomValue25.Invoke(Me)) * thicknessRatio / baseScale)
                loopState = NumericConstants.GetInt(7)
                GoTo L23
            Case 152
                loopState = 4
                GoTo L23
            Case 153
                GoTo L25
        End Select
L24:
        ' Seeds the loop at L23, which is entered right after value 23 is written at L22.
        loopState = NumericConstants.GetInt(24)
        GoTo L23
L25:
        GoTo L0
L26:
        SetBottomValue26.Invoke(Me, GetBottomValue26.Invoke(Me) / thicknessRatio)
        SetBottomValue27.Invoke(Me, GetBottomValue27.Invoke(Me) / baseScale)
        SetBottomValue28.Invoke(Me, GeometryMeasurer.Measure(GetBottomValue28.Invoke(Me)) * baseScale / curveScale)
        state = -247
        GoTo L0
L27:
        SetBottomValue29.Invoke(Me, GetBottomValue29.Invoke(Me) / curveScale)
        SetBottomValue30.Invoke(Me, GetBottomValue30.Invoke(Me) / baseScale)
        SetBottomValue31.Invoke(Me, GeometryMeasurer.Measure(GetBottomValue31.Invoke(Me)) * thicknessRatio / curveScale)
        state = -12
        GoTo L0
L28:
        SetBottomValue32.Invoke(Me, GeometryMeasurer.Measure(GetBottomValue32.Invoke(Me)) * thicknessRatio / curveScale)
        SetBottomValue33.Invoke(Me, GeometryMeasurer.Measure(GetBottomValue33.Invoke(Me)) * thicknessRatio / curveScale)
        state = -10
        GoTo L0
L29:
        SetBottomValue34.Invoke(Me, GeometryMeasurer.Measure(GetBottomValue34.Invoke(Me)) * thicknessRatio / baseScale)
        SetBottomValue35.Invoke(Me, GetBottomValue35.Invoke(Me) / baseScale)
        SetBottomValue36.Invoke(Me, GetBottomValue36.Invoke(Me) / curveScale)
        state = -250
        GoTo L0
L30:
        SetBottomValue37.Invoke(Me, GetBottomValue37.Invoke(Me) / baseScale)
        SetBottomValue38.Invoke(Me, GetBottomValue38.Invoke(Me) / thicknessRatio)
        state = -229
        GoTo L0
L31:
        SetBottomValue39.Invoke(Me, GeometryMeasurer.Measure(GetBottomValue39.Invoke(Me)) * thicknessRatio / baseScale)
        SetBottomValue40.Invoke(Me, GetBottomValue40.Invoke(Me) / lastMeasure)
        state = -255
        GoTo L0
L32:
        SetBottomValue41.Invoke(Me, GetBottomValue41.Invoke(Me) / baseScale)
        SetBottomValue42.Invoke(Me, GetBottomValue42.Invoke(Me) / baseScale)
        state = -253
        GoTo L0
L33:
        SetBottomValue43.Invoke(Me, GetBottomValue43.Invoke(Me) / baseScale)
        SetBottomValue44.Invoke(Me, GetBottomValue44.Invoke(Me) / baseScale)
        state = -246
        GoTo L0
L34:
        SetBottomValue45.Invoke(Me, GetBottomValue45.Invoke(Me) / baseScale)
        SetBottomValue46.Invoke(Me, GetBottomValue46.Invoke(Me) / baseScale)
        state = -232
        GoTo L0
L35:
        SetBottomValue47.Invoke(Me, GetBottomValue47.Invoke(Me) / thicknessRatio)
        SetBottomValue48.Invoke(Me, GetBottomValue48.Invoke(Me) / baseScale)
        SetBottomValue49.Invoke(Me, GetBottomValue49.Invoke(Me) / baseScale)
        state = -251
        GoTo L0
L36:
        SetBottomValue50.Invoke(Me, GeometryMeasurer.Measure(GetBottomValue50.Invoke(Me)) * thicknessRatio / curveScale)
        GoTo L38
L37:
        ' Tail loop that runs after value 50: cases -144 and -141 write values 51 and 52, and -145
        ' sets the main cursor. Case -143 reseeds from a lookup, and -140 exits through L39.
        tailState = tailState Xor NumericConstants.GetInt(280)
        Select Case tailState
            Case -145
                state = -254
                tailState = -5
                GoTo L37
            Case -144
                SetBottomValue51.Invoke(Me, GeometryMeasurer.Measure(GetBottomValue51.Invoke(Me)) * thicknessRatio / curveScale)
                tailState = -2
                GoTo L37
            Case -143
                tailState = Global.BrariRex.BrariRex.Morph.ResolveStateKey(69)
                GoTo L37
            Case -142
                tailState = -1
                GoTo L37
            Case -141
                SetBottomValue52.Invoke(Me, GeometryMeasurer.Measure(GetBottomValue52.Invoke(Me)) * thicknessRatio / curveScale)
                tailState = -32
                GoTo L37
            Case -140
                GoTo L39
        End Select
L38:
        tailState = Global.BrariRex.BrariRex.Morph.ResolveStateKey(76)
        GoTo L37
L39:
        GoTo L0
L40:
        ' The last's length, minus its curve scale times one constant, all multiplied by a second
        ' constant. It is computed here before the setup loop at L41 starts.
        thicknessRatio = (SingletonHolder500.GetLength(shoeLast) - CurveScaleReader.ReadScale(shoeLast) * NumericConstants.GetDouble(260)) * NumericConstants.GetDouble(261)
        GoTo L42
L41:
        ' Setup loop: cases 143, 144 and 145 read baseScale, lastMeasure and curveScale, each
        ' returning through its own reseed label. Case 141 writes value 53 using baseScale over
        ' thicknessRatio, 142 sets the main cursor, and 146 returns to L0.
        setupState = setupState Xor NumericConstants.GetInt(288)
        Select Case setupState
            Case 141
                SetBottomValue53.Invoke(Me, GeometryMeasurer.Measure(GetBottomValue53.Invoke(Me)) * baseScale / thicknessRatio)
                setupState = 0
                GoTo L41
            Case 142
                state = -256
                GoTo L44
            Case 143
                baseScale = SingletonHolder468.GetFactor(shoeLast)
                GoTo L46
            Case 144
                lastMeasure = LastReader.ReadValue(shoeLast)
                GoTo L48
            Case 145
                curveScale = CurveScaleReader.ReadScale(shoeLast)
                GoTo L50
            Case 146
                GoTo L0
        End Select
L42:
        setupState = NumericConstants.GetInt(2)
        GoTo L41
L43:
        ' Applies the value 02 result computed at L7, then continues the inner loop through L8.
        SetBottomValue02.Invoke(target, newValue)
        GoTo L8
L44:
        setupState = 28
        GoTo L41
L45:
        ' Indices 0 to 5 pick an inner step, and any other index reseeds from L6.
        Select Case innerIndex
            Case 0
                GoTo L7
            Case 1
                GoTo L9
            Case 2
                GoTo L10
            Case 3
                GoTo L11
            Case 4
                GoTo L12
            Case 5
                GoTo L13
        End Select
        GoTo L6
L46:
        setupState = 31
        GoTo L41
L47:
        innerState = innerMixed
        GoTo L5
L48:
        setupState = NumericConstants.GetInt(1)
        GoTo L41
L49:
        ' Each index from 0 to 20 runs one scaling block, index 21 starts setup, and index 22
        ' makes the final write and is the method's only Return.
        Select Case stateIndex
            Case 0
                GoTo L3
            Case 1
                GoTo L14
            Case 2
                GoTo L15
            Case 3
                GoTo L16
            Case 4
                GoTo L17
            Case 5
                GoTo L18
            Case 6
                GoTo L19
            Case 7
                GoTo L20
            Case 8
                GoTo L21
            Case 9
                GoTo L22
            Case 10
                GoTo L26
            Case 11
                GoTo L27
            Case 12
                GoTo L28
            Case 13
                GoTo L29
            Case 14
                GoTo L30
            Case 15
                GoTo L31
            Case 16
                GoTo L32
            Case 17
                GoTo L33
            Case 18
                GoTo L34
            Case 19
                GoTo L35
            Case 20
                GoTo L36
            Case 21
                GoTo L40
            Case 22
                SetBottomValue54.Invoke(Me, GetBottomValue54.Invoke(Me) / baseScale)
                Return
            Case Else
                GoTo L2
        End Select
L50:
        setupState = 30
        GoTo L41
L51:
        state = stateMixed
        GoTo L1
    End Sub

    Public Sub RecalculateSupportLinearMultipliers()
    End Sub

    ''' <summary>
    ''' Returns the chosen designer's result. It returns False when the active bottom matches
    ''' neither kind group, because result is assigned only by the two designer calls.
    ''' </summary>
    Public Function DesignCurves(ByVal doc As Rhino.RhinoDoc) As Boolean
        Dim result As Boolean
        Dim activeBottom As Bottom
        Dim isPrimaryKind As Boolean
        Dim isSecondaryKind As Boolean
        ' These cursors drive nested dispatchers. Only the kind switch at L17 does real work; the
        ' others decide when that switch is reached.
        Dim kindState As Integer
        Dim dispatchState As Integer
        Dim outerState As Integer
        Dim entryState As Integer
        Dim routeState As Integer
        Dim routeMixed As Integer
        Dim routeIndex As Integer
        Dim entryIndex As Integer
        Dim entrySeed As Integer
        Dim outerSeed As Integer
        Dim firstFlag As Integer
        Dim secondFlag As Integer
        GoTo L18
L0:
        kindState = kindState Xor NumericConstants.GetInt(119)
        GoTo L16
L1:
        dispatchState = dispatchState Xor NumericConstants.GetInt(536)
        GoTo L12
L2:
        outerState = outerState Xor NumericConstants.GetInt(214)
        GoTo L9
L3:
        entryState = entryState Xor NumericConstants.GetInt(288)
        GoTo L6
L4:
        routeMixed = routeState Xor NumericConstants.GetInt(344)
        GoTo L30
L5:
        ' routeState is mixed at L4 and then offset by -141, so a mixed value of 141 gives route
        ' index 0 (L7).
        routeIndex = routeState - 141
        GoTo L28
L6:
        routeState = NumericConstants.GetInt(12)
        GoTo L4
L7:
        ' Same pattern with 139: a mixed entryState of 140 gives index 1, which jumps to the outer
        ' switch at L14.
        entryIndex = entryState - 139
        GoTo L24
L8:
        routeState = 27
        GoTo L4
L9:
        entrySeed = NumericConstants.GetInt(4)
        GoTo L22
L10:
        routeState = 26
        GoTo L4
L11:
        GoTo L3
L12:
        outerSeed = Global.BrariRex.BrariRex.Morph.ResolveStateKey(86)
        GoTo L20
L13:
        entryState = 3
        GoTo L3
L14:
        ' At outerState -142 the dispatchState is checked: 139 reaches the kind switch, 140
        ' restarts at L18, and 141 goes to L0.
        Select Case outerState
            Case -143
                GoTo L16
            Case -142
                Select Case dispatchState
                    Case 139
                        GoTo L17
                    Case 140
                        GoTo L18
                    Case 141
                        GoTo L19
                End Select
                outerState = -30
                GoTo L2
            Case -141
                GoTo L1
            Case Else
                entryState = 5
                GoTo L3
        End Select
L15:
        GoTo L2
L16:
        dispatchState = NumericConstants.GetInt(7)
        outerState = -32
        GoTo L2
L17:
        ' Kind switch: 143 resolves the active bottom, 141 tests the primary kinds, and 142
        ' branches on that test. Case 144 clears firstFlag, and any other value hands control back
        ' to the dispatcher.
        Select Case kindState
            Case 141
                ' This uses Or rather than OrElse, so GetKind runs four times even when an earlier
                ' comparison already matched. The kind is compared as a Double against four
                ' constants.
                isPrimaryKind = CurveKind.GetKind(activeBottom) = NumericConstants.GetDouble(13) Or CurveKind.GetKind(activeBottom) = NumericConstants.GetDouble(21) Or CurveKind.GetKind(activeBottom) = NumericConstants.GetDouble(1) Or CurveKind.GetKind(activeBottom) = NumericConstants.GetDouble(58)
                GoTo L21
            Case 142
                If isPrimaryKind Then GoTo L23
                GoTo L26
            Case 143
                ' The bottom being classified comes from the singleton holders, not from Me, even
                ' though both designers receive Me.
                activeBottom = SingletonHolder535.Resolve(SingletonHolder455.GetInstance())
                GoTo L25
            Case 144
                firstFlag = 0
                GoTo L27
            Case Else
                dispatchState = 1
                GoTo L1
        End Select
L18:
        ' Entry point: seeds kindState and clears dispatchState before the first mix at L1.
        kindState = NumericConstants.GetInt(45)
        dispatchState = 0
        GoTo L1
L19:
        GoTo L0
L20:
        outerState = outerSeed
        GoTo L13
L21:
        kindState = 28
        GoTo L0
L22:
        entryState = entrySeed
        GoTo L10
L23:
        kindState = 2
        GoTo L0
L24:
        Select Case entryIndex
            Case 0
                GoTo L12
            Case 1
                GoTo L14
            Case 2
                GoTo L15
        End Select
        GoTo L8
L25:
        kindState = 31
        GoTo L0
L26:
        ' A kind outside the primary group sets firstFlag to 1 and falls through to the secondary
        ' test.
        firstFlag = 1
L27:
        If firstFlag = 0 Then
            ' firstFlag is 0 only through kind case 144. The primary designer's result is returned
            ' directly, and the secondary test is skipped.
            result = PrimaryCurveDesigner.Invoke(Me, doc)
            GoTo L34
        End If
        ' Secondary group: two kind constants, again compared with a non-short-circuit Or.
        isSecondaryKind = CurveKind.GetKind(activeBottom) = NumericConstants.GetDouble(24) Or CurveKind.GetKind(activeBottom) = NumericConstants.GetDouble(9)
        GoTo L29
L28:
        Select Case routeIndex
            Case 0
                GoTo L7
            Case 1
                GoTo L9
            Case 2
                GoTo L11
        End Select
        GoTo L6
L29:
        If isSecondaryKind Then GoTo L31
        GoTo L32
L30:
        routeState = routeMixed
        GoTo L5
L31:
        secondFlag = 0
        GoTo L33
L32:
        secondFlag = 1
L33:
        ' A bottom outside both groups reaches the Return with result still at its default of
        ' False.
        If secondFlag = 0 Then result = SecondaryCurveDesigner.Invoke(Me, doc)
L34:
        Return result
    End Function

End Class
