' Finds dimension objects in a Rhino document and hands each one, together with a text or combined
' value built from a resolved key, to a writer that stores it on this `Last` instance. The three
' functions share one pattern. A flag read from the active document's settings gates a group of
' steps. Each step looks up an object among `_doc`'s objects by a key taken from `Me`, casts it to
' a Rhino dimension type, and passes it to a writer. A second writer then receives a value derived
' from a matching key resolver. Every gated group runs inside its own Try, so a failure in one
' group does not stop the groups after it, and every function returns Nothing.
Imports Rhino
Imports Rhino.Geometry

Partial Public Class Last

    ''' <summary>
    ''' Runs two independent groups: nine linear "corner" pairs, then up to three angular pairs. The
    ''' angular group is evaluated whether or not the corner group ran or failed, because each group
    ''' has its own gate and its own Try. All work is done through side effects on `Me`; the
    ''' returned Object is always Nothing.
    ''' </summary>
    Friend Function AddLinearAndAngularDimensions(ByVal _doc As Rhino.RhinoDoc) As Object

        Dim doc_set As DocumentSettings = SingletonHolder476.GetSettings(SingletonHolder455.ActiveDocument())

        Dim val As Boolean = False

        ' The gate reads SingletonSlot055 from the settings of the active document, not from
        ' `_doc`, so the flags and the objects being looked up come from the same document only
        ' when `_doc` is the active one. The same SingletonSlot055 test gates the first group in
        ' all three functions.
        val = FlagEvaluator.AreEqual(SingletonSlot055.GetValue(SingletonHolder476.GetSettings(SingletonHolder455.ActiveDocument())), DataTables.GetInt(2) <> 0, DataTables.GetInt(0) <> 0)

        If val Then
            ' An exception from any step ends the rest of this group silently. Pairs written
            ' before the failure stay written, and execution continues at the angular gate below.
            Try
                ' Each dimension step takes `_doc`'s objects, finds the one matching the key from
                ' SelfHolder519, and casts it. TryCast yields Nothing rather than throwing when
                ' the found object is not a LinearDimension, so the writer can receive Nothing.
                CornerDimensionWriter01.Write(Me, TryCast(DimensionCaster.Cast(DimensionFactory2.Find(DocumentAccess2.GetObjects(_doc), SelfHolder519.GetKey(Me))), LinearDimension))
                ' The value half of each pair resolves the key from the matching CornerKeyResolver
                ' through ObjectIdResolver and turns it into text with SingletonSlot057.ToText.
                ' Pairs 01 to 09 repeat this shape with keys from SelfHolder519 through
                ' SelfHolder527, in that order.
                CornerValueWriter01.Write(Me, SingletonSlot057.ToText(ObjectIdResolver.Resolve(CornerKeyResolver01.Resolve(Me))))
                CornerDimensionWriter02.Write(Me, TryCast(DimensionCaster.Cast(DimensionFactory2.Find(DocumentAccess2.GetObjects(_doc), SelfHolder520.GetKey(Me))), LinearDimension))
                CornerValueWriter02.Write(Me, SingletonSlot057.ToText(ObjectIdResolver.Resolve(CornerKeyResolver02.Resolve(Me))))
                CornerDimensionWriter03.Write(Me, TryCast(DimensionCaster.Cast(DimensionFactory2.Find(DocumentAccess2.GetObjects(_doc), SelfHolder521.GetKey(Me))), LinearDimension))
                CornerValueWriter03.Write(Me, SingletonSlot057.ToText(ObjectIdResolver.Resolve(CornerKeyResolver03.Resolve(Me))))
                CornerDimensionWriter04.Write(Me, TryCast(DimensionCaster.Cast(DimensionFactory2.Find(DocumentAccess2.GetObjects(_doc), SelfHolder522.GetKey(Me))), LinearDimension))
                CornerValueWriter04.Write(Me, SingletonSlot057.ToText(ObjectIdResolver.Resolve(CornerKeyResolver04.Resolve(Me))))
                CornerDimensionWriter05.Write(Me, TryCast(DimensionCaster.Cast(DimensionFactory2.Find(DocumentAccess2.GetObjects(_doc), SelfHolder523.GetKey(Me))), LinearDimension))
                CornerValueWriter05.Write(Me, SingletonSlot057.ToText(ObjectIdResolver.Resolve(CornerKeyResolver05.Resolve(Me))))
                CornerDimensionWriter06.Write(Me, TryCast(DimensionCaster.Cast(DimensionFactory2.Find(DocumentAccess2.GetObjects(_doc), SelfHolder524.GetKey(Me))), LinearDimension))
                CornerValueWriter06.Write(Me, SingletonSlot057.ToText(ObjectIdResolver.Resolve(CornerKeyResolver06.Resolve(Me))))
                CornerDimensionWriter07.Write(Me, TryCast(DimensionCaster.Cast(DimensionFactory2.Find(DocumentAccess2.GetObjects(_doc), SelfHolder525.GetKey(Me))), LinearDimension))
                CornerValueWriter07.Write(Me, SingletonSlot057.ToText(ObjectIdResolver.Resolve(CornerKeyResolver07.Resolve(Me))))
                CornerDimensionWriter08.Write(Me, TryCast(DimensionCaster.Cast(DimensionFactory2.Find(DocumentAccess2.GetObjects(_doc), SelfHolder526.GetKey(Me))), LinearDimension))
                CornerValueWriter08.Write(Me, SingletonSlot057.ToText(ObjectIdResolver.Resolve(CornerKeyResolver08.Resolve(Me))))
                CornerDimensionWriter09.Write(Me, TryCast(DimensionCaster.Cast(DimensionFactory2.Find(DocumentAccess2.GetObjects(_doc), SelfHolder527.GetKey(Me))), LinearDimension))
                CornerValueWriter09.Write(Me, SingletonSlot057.ToText(ObjectIdResolver.Resolve(CornerKeyResolver09.Resolve(Me))))
            Catch ex As Exception
            End Try
        End If

        ' Angular group, gated on SingletonSlot067 with the same comparison arguments as the
        ' corner gate. AddSecondaryDimensions and AddAllDimensionSets reuse this gate.
        If FlagEvaluator.AreEqual(SingletonSlot067.GetValue(SingletonHolder476.GetSettings(SingletonHolder455.ActiveDocument())), DataTables.GetInt(2) <> 0, DataTables.GetInt(0) <> 0) Then
            Try
                ' The dimension type is compared with exact Double equality against table entries
                ' 1 and 53, and the ElseIf reads it a second time. At most one of the two pairs is
                ' written. If neither entry matches, nothing is written here, but the option check
                ' below still runs.
                If DimensionTypeReader.Read(Me) = DataTables.GetDouble(1) Then
                    AngleDimensionWriter01.Write(Me, TryCast(DimensionCaster.Cast(DimensionFactory2.Find(DocumentAccess2.GetObjects(_doc), SelfHolder528.GetKey(Me))), AngularDimension))
                    ' Angular values are built by SingletonSlot069.Combine from the resolved key
                    ' plus a reading from AngleReader01, rather than by ToText as in the linear
                    ' pairs.
                    AngleValueWriter01.Write(Me, SingletonSlot069.Combine(ObjectIdResolver.Resolve(AngleKeyResolver01.Resolve(Me)), AngleReader01.Read(Me)))
                ElseIf DimensionTypeReader.Read(Me) = DataTables.GetDouble(53) Then
                    AngleDimensionWriter02.Write(Me, TryCast(DimensionCaster.Cast(DimensionFactory2.Find(DocumentAccess2.GetObjects(_doc), SelfHolder529.GetKey(Me))), AngularDimension))
                    AngleValueWriter02.Write(Me, SingletonSlot069.Combine(ObjectIdResolver.Resolve(AngleKeyResolver02.Resolve(Me)), AngleReader02.Read(Me)))
                End If

                ' This check is independent of the type branch above, so up to two angular pairs
                ' can be written in one call.
                If DimensionOptionReader.IsEnabled(Me) Then
                    AngleDimensionWriter03.Write(Me, TryCast(DimensionCaster.Cast(DimensionFactory2.Find(DocumentAccess2.GetObjects(_doc), SelfHolder530.GetKey(Me))), AngularDimension))
                    AngleValueWriter03.Write(Me, SingletonSlot069.Combine(ObjectIdResolver.Resolve(AngleKeyResolver03.Resolve(Me)), AngleReader03.Read(Me)))
                End If
            Catch ex As Exception
            End Try
        End If

        Return Nothing
    End Function

    ''' <summary>
    ''' Mirrors AddLinearAndAngularDimensions with a second set of writers. It writes corner pairs
    ''' keyed by SelfHolder531 to SelfHolder539, with one of them made optional by an extra settings
    ''' test, and angular pairs keyed by SelfHolder540 to SelfHolder542. It always returns Nothing.
    ''' </summary>
    Friend Function AddSecondaryDimensions(ByVal _doc As Rhino.RhinoDoc) As Object

        Dim val As Boolean = False

        Dim doc_set As DocumentSettings = SingletonHolder476.GetSettings(SingletonHolder455.ActiveDocument())

        ' Same SingletonSlot055 test as the first group of the other two functions, held in a
        ' local so that the If below reads clearly.
        Dim useCorner As Boolean = FlagEvaluator.AreEqual(SingletonSlot055.GetValue(SingletonHolder476.GetSettings(SingletonHolder455.ActiveDocument())), DataTables.GetInt(2) <> 0, DataTables.GetInt(0) <> 0)

        If useCorner Then
            Try
                ' Corner steps run in a fixed order from key SelfHolder531 upward. An exception at
                ' any step leaves the later steps in this group unwritten.
                CornerDimensionWriter10.Write(Me, TryCast(DimensionCaster.Cast(DimensionFactory2.Find(DocumentAccess2.GetObjects(_doc), SelfHolder531.GetKey(Me))), LinearDimension))
                CornerValueWriter01.Write(Me, SingletonSlot057.ToText(ObjectIdResolver.Resolve(CornerKeyResolver10.Resolve(Me))))
                CornerDimensionWriter11.Write(Me, TryCast(DimensionCaster.Cast(DimensionFactory2.Find(DocumentAccess2.GetObjects(_doc), SelfHolder532.GetKey(Me))), LinearDimension))
                CornerValueWriter10.Write(Me, SingletonSlot057.ToText(ObjectIdResolver.Resolve(CornerKeyResolver11.Resolve(Me))))
                CornerDimensionWriter12.Write(Me, TryCast(DimensionCaster.Cast(DimensionFactory2.Find(DocumentAccess2.GetObjects(_doc), SelfHolder533.GetKey(Me))), LinearDimension))
                CornerValueWriter11.Write(Me, SingletonSlot057.ToText(ObjectIdResolver.Resolve(CornerKeyResolver12.Resolve(Me))))
                CornerDimensionWriter13.Write(Me, TryCast(DimensionCaster.Cast(DimensionFactory2.Find(DocumentAccess2.GetObjects(_doc), SelfHolder534.GetKey(Me))), LinearDimension))
                CornerValueWriter12.Write(Me, SingletonSlot057.ToText(ObjectIdResolver.Resolve(CornerKeyResolver13.Resolve(Me))))
                CornerDimensionWriter14.Write(Me, TryCast(DimensionCaster.Cast(DimensionFactory2.Find(DocumentAccess2.GetObjects(_doc), SelfHolder535.GetKey(Me))), LinearDimension))
                CornerValueWriter13.Write(Me, SingletonSlot057.ToText(ObjectIdResolver.Resolve(CornerKeyResolver14.Resolve(Me))))

                ' Evaluated inside the Try, so the Holder220 setting is only consulted when the
                ' corner group is enabled. Unlike the other gates, the second comparison argument
                ' here is table int 0 rather than table int 2.
                val = FlagEvaluator.AreEqual(Holder220.GetValue(SingletonHolder476.GetSettings(SingletonHolder455.ActiveDocument())), DataTables.GetInt(0) <> 0, DataTables.GetInt(0) <> 0)

                ' When this test fails, only the pair keyed by SelfHolder536 is skipped; the three
                ' pairs after it still run.
                If val Then
                    CornerDimensionWriter15.Write(Me, TryCast(DimensionCaster.Cast(DimensionFactory2.Find(DocumentAccess2.GetObjects(_doc), SelfHolder536.GetKey(Me))), LinearDimension))
                    CornerValueWriter14.Write(Me, SingletonSlot057.ToText(ObjectIdResolver.Resolve(CornerKeyResolver15.Resolve(Me))))
                End If

                CornerDimensionWriter16.Write(Me, TryCast(DimensionCaster.Cast(DimensionFactory2.Find(DocumentAccess2.GetObjects(_doc), SelfHolder537.GetKey(Me))), LinearDimension))
                CornerValueWriter15.Write(Me, SingletonSlot057.ToText(ObjectIdResolver.Resolve(CornerKeyResolver16.Resolve(Me))))
                CornerDimensionWriter17.Write(Me, TryCast(DimensionCaster.Cast(DimensionFactory2.Find(DocumentAccess2.GetObjects(_doc), SelfHolder538.GetKey(Me))), LinearDimension))
                CornerValueWriter16.Write(Me, SingletonSlot057.ToText(ObjectIdResolver.Resolve(CornerKeyResolver17.Resolve(Me))))
                CornerDimensionWriter18.Write(Me, TryCast(DimensionCaster.Cast(DimensionFactory2.Find(DocumentAccess2.GetObjects(_doc), SelfHolder539.GetKey(Me))), LinearDimension))
                CornerValueWriter09.Write(Me, SingletonSlot057.ToText(ObjectIdResolver.Resolve(CornerKeyResolver18.Resolve(Me))))
            Catch ex As Exception
            End Try
        End If

        If FlagEvaluator.AreEqual(SingletonSlot062.GetValue(SingletonHolder476.GetSettings(SingletonHolder455.ActiveDocument())), DataTables.GetInt(2) <> 0, DataTables.GetInt(0) <> 0) Then
            Try
            Catch ex As Exception
            End Try
        End If

        ' Same angular structure as the first function, using writers 04 to 06 and keys
        ' SelfHolder540 to SelfHolder542. The exact-equality type branch and the independent
        ' option check behave as before.
        If FlagEvaluator.AreEqual(SingletonSlot067.GetValue(SingletonHolder476.GetSettings(SingletonHolder455.ActiveDocument())), DataTables.GetInt(2) <> 0, DataTables.GetInt(0) <> 0) Then
            Try
                If DimensionTypeReader.Read(Me) = DataTables.GetDouble(1) Then
                    AngleDimensionWriter04.Write(Me, TryCast(DimensionCaster.Cast(DimensionFactory2.Find(DocumentAccess2.GetObjects(_doc), SelfHolder540.GetKey(Me))), AngularDimension))
                    AngleValueWriter04.Write(Me, SingletonSlot069.Combine(ObjectIdResolver.Resolve(AngleKeyResolver04.Resolve(Me)), AngleReader04.Read(Me)))
                ElseIf DimensionTypeReader.Read(Me) = DataTables.GetDouble(53) Then
                    AngleDimensionWriter05.Write(Me, TryCast(DimensionCaster.Cast(DimensionFactory2.Find(DocumentAccess2.GetObjects(_doc), SelfHolder541.GetKey(Me))), AngularDimension))
                    AngleValueWriter05.Write(Me, SingletonSlot069.Combine(ObjectIdResolver.Resolve(AngleKeyResolver05.Resolve(Me)), AngleReader05.Read(Me)))
                End If

                If DimensionOptionReader.IsEnabled(Me) Then
                    AngleDimensionWriter06.Write(Me, TryCast(DimensionCaster.Cast(DimensionFactory2.Find(DocumentAccess2.GetObjects(_doc), SelfHolder542.GetKey(Me))), AngularDimension))
                    AngleValueWriter06.Write(Me, SingletonSlot069.Combine(ObjectIdResolver.Resolve(AngleKeyResolver06.Resolve(Me)), AngleReader06.Read(Me)))
                End If
            Catch ex As Exception
            End Try
        End If

        Return Nothing
    End Function

    ''' <summary>
    ''' The widest set, with four independently gated groups. Thirteen leader pairs plus conditional
    ''' radial pairs run under SingletonSlot055, four box pairs under SingletonSlot062, text and
    ''' angular pairs under SingletonSlot067, and linear or arc pairs under SingletonSlot071. A
    ''' failure inside one group skips only the rest of that group. The function always returns
    ''' Nothing.
    ''' </summary>
    Friend Function AddAllDimensionSets(ByVal _doc As Rhino.RhinoDoc) As Object
        Dim doc_set As DocumentSettings = SingletonHolder476.GetSettings(SingletonHolder455.ActiveDocument())

        If FlagEvaluator.AreEqual(SingletonSlot055.GetValue(SingletonHolder476.GetSettings(SingletonHolder455.ActiveDocument())), DataTables.GetInt(2) <> 0, DataTables.GetInt(0) <> 0) Then
            Try
                ' Ten leader pairs follow in fixed order, keyed by SelfHolder543 to SelfHolder552.
                ' Each is cast to LinearDimension and given a ToText value from its own leader key
                ' resolver.
                FirstLeaderWriter.Write(Me, TryCast(DimensionCaster.Cast(DimensionFactory2.Find(DocumentAccess2.GetObjects(_doc), SelfHolder543.GetKey(Me))), LinearDimension))
                LeaderValueWriter01.Write(Me, SingletonSlot057.ToText(ObjectIdResolver.Resolve(FirstLeaderKeyResolver.Resolve(Me))))
                SecondLeaderWriter.Write(Me, TryCast(DimensionCaster.Cast(DimensionFactory2.Find(DocumentAccess2.GetObjects(_doc), SelfHolder544.GetKey(Me))), LinearDimension))
                LeaderValueWriter02.Write(Me, SingletonSlot057.ToText(ObjectIdResolver.Resolve(SecondLeaderKeyResolver.Resolve(Me))))
                ThirdLeaderWriter.Write(Me, TryCast(DimensionCaster.Cast(DimensionFactory2.Find(DocumentAccess2.GetObjects(_doc), SelfHolder545.GetKey(Me))), LinearDimension))
                LeaderValueWriter03.Write(Me, SingletonSlot057.ToText(ObjectIdResolver.Resolve(ThirdLeaderKeyResolver.Resolve(Me))))
                FourthLeaderWriter.Write(Me, TryCast(DimensionCaster.Cast(DimensionFactory2.Find(DocumentAccess2.GetObjects(_doc), SelfHolder546.GetKey(Me))), LinearDimension))
                LeaderValueWriter04.Write(Me, SingletonSlot057.ToText(ObjectIdResolver.Resolve(FourthLeaderKeyResolver.Resolve(Me))))
                FifthLeaderWriter.Write(Me, TryCast(DimensionCaster.Cast(DimensionFactory2.Find(DocumentAccess2.GetObjects(_doc), SelfHolder547.GetKey(Me))), LinearDimension))
                LeaderValueWriter05.Write(Me, SingletonSlot057.ToText(ObjectIdResolver.Resolve(FifthLeaderKeyResolver.Resolve(Me))))
                SixthLeaderWriter.Write(Me, TryCast(DimensionCaster.Cast(DimensionFactory2.Find(DocumentAccess2.GetObjects(_doc), SelfHolder548.GetKey(Me))), LinearDimension))
                LeaderValueWriter06.Write(Me, SingletonSlot057.ToText(ObjectIdResolver.Resolve(SixthLeaderKeyResolver.Resolve(Me))))
                SeventhLeaderWriter.Write(Me, TryCast(DimensionCaster.Cast(DimensionFactory2.Find(DocumentAccess2.GetObjects(_doc), SelfHolder549.GetKey(Me))), LinearDimension))
                LeaderValueWriter07.Write(Me, SingletonSlot057.ToText(ObjectIdResolver.Resolve(SeventhLeaderKeyResolver.Resolve(Me))))
                EighthLeaderWriter.Write(Me, TryCast(DimensionCaster.Cast(DimensionFactory2.Find(DocumentAccess2.GetObjects(_doc), SelfHolder550.GetKey(Me))), LinearDimension))
                LeaderValueWriter08.Write(Me, SingletonSlot057.ToText(ObjectIdResolver.Resolve(EighthLeaderKeyResolver.Resolve(Me))))
                NinthLeaderWriter.Write(Me, TryCast(DimensionCaster.Cast(DimensionFactory2.Find(DocumentAccess2.GetObjects(_doc), SelfHolder551.GetKey(Me))), LinearDimension))
                LeaderValueWriter09.Write(Me, SingletonSlot057.ToText(ObjectIdResolver.Resolve(NinthLeaderKeyResolver.Resolve(Me))))
                TenthLeaderWriter.Write(Me, TryCast(DimensionCaster.Cast(DimensionFactory2.Find(DocumentAccess2.GetObjects(_doc), SelfHolder552.GetKey(Me))), LinearDimension))
                LeaderValueWriter10.Write(Me, SingletonSlot057.ToText(ObjectIdResolver.Resolve(TenthLeaderKeyResolver.Resolve(Me))))

                ' Same Holder220 test as in AddSecondaryDimensions. Only the eleventh pair, keyed
                ' by SelfHolder553, depends on it.
                If FlagEvaluator.AreEqual(Holder220.GetValue(SingletonHolder476.GetSettings(SingletonHolder455.ActiveDocument())), DataTables.GetInt(0) <> 0, DataTables.GetInt(0) <> 0) Then
                    EleventhLeaderWriter.Write(Me, TryCast(DimensionCaster.Cast(DimensionFactory2.Find(DocumentAccess2.GetObjects(_doc), SelfHolder553.GetKey(Me))), LinearDimension))
                    LeaderValueWriter11.Write(Me, SingletonSlot057.ToText(ObjectIdResolver.Resolve(EleventhLeaderKeyResolver.Resolve(Me))))
                End If

                ' The twelfth and thirteenth pairs run whether or not the eleventh was written.
                TwelfthLeaderWriter.Write(Me, TryCast(DimensionCaster.Cast(DimensionFactory2.Find(DocumentAccess2.GetObjects(_doc), SelfHolder554.GetKey(Me))), LinearDimension))
                LeaderValueWriter12.Write(Me, SingletonSlot057.ToText(ObjectIdResolver.Resolve(TwelfthLeaderKeyResolver.Resolve(Me))))
                ThirteenthLeaderWriter.Write(Me, TryCast(DimensionCaster.Cast(DimensionFactory2.Find(DocumentAccess2.GetObjects(_doc), SelfHolder555.GetKey(Me))), LinearDimension))
                LeaderValueWriter13.Write(Me, SingletonSlot057.ToText(ObjectIdResolver.Resolve(ThirteenthLeaderKeyResolver.Resolve(Me))))

                ' The second and third leader pairs are looked up and written again here, with the
                ' same keys SelfHolder544 and SelfHolder545 and the same resolvers as above. Their
                ' writers are therefore called twice in one run, and this later call comes last.
                SecondLeaderWriter.Write(Me, TryCast(DimensionCaster.Cast(DimensionFactory2.Find(DocumentAccess2.GetObjects(_doc), SelfHolder544.GetKey(Me))), LinearDimension))
                LeaderValueWriter02.Write(Me, SingletonSlot057.ToText(ObjectIdResolver.Resolve(SecondLeaderKeyResolver.Resolve(Me))))
                ThirdLeaderWriter.Write(Me, TryCast(DimensionCaster.Cast(DimensionFactory2.Find(DocumentAccess2.GetObjects(_doc), SelfHolder545.GetKey(Me))), LinearDimension))
                LeaderValueWriter03.Write(Me, SingletonSlot057.ToText(ObjectIdResolver.Resolve(ThirdLeaderKeyResolver.Resolve(Me))))

                ' Each arm rereads the dimension type and compares it exactly with table entries
                ' 1, 58 and 53 in that order. Only a match on entry 53 writes anything: the four
                ' radial pairs A to D. Matching 1 or 58 ends the chain with no writes.
                If DimensionTypeReader.Read(Me) = DataTables.GetDouble(1) Then

                ElseIf DimensionTypeReader.Read(Me) = DataTables.GetDouble(58) Then

                ElseIf DimensionTypeReader.Read(Me) = DataTables.GetDouble(53) Then
                    ' Radial pairs use keys SelfHolder556 to SelfHolder559 and are cast to
                    ' LinearDimension, so a found object of another dimension type reaches the
                    ' writer as Nothing.
                    RadialLeaderWriterA.Write(Me, TryCast(DimensionCaster.Cast(DimensionFactory2.Find(DocumentAccess2.GetObjects(_doc), SelfHolder556.GetKey(Me))), LinearDimension))
                    RadialValueWriterA.Write(Me, SingletonSlot057.ToText(ObjectIdResolver.Resolve(RadialKeyResolverA.Resolve(Me))))
                    RadialLeaderWriterB.Write(Me, TryCast(DimensionCaster.Cast(DimensionFactory2.Find(DocumentAccess2.GetObjects(_doc), SelfHolder557.GetKey(Me))), LinearDimension))
                    RadialValueWriterB.Write(Me, SingletonSlot057.ToText(ObjectIdResolver.Resolve(RadialKeyResolverB.Resolve(Me))))
                    RadialLeaderWriterC.Write(Me, TryCast(DimensionCaster.Cast(DimensionFactory2.Find(DocumentAccess2.GetObjects(_doc), SelfHolder558.GetKey(Me))), LinearDimension))
                    RadialValueWriterC.Write(Me, SingletonSlot057.ToText(ObjectIdResolver.Resolve(RadialKeyResolverC.Resolve(Me))))
                    RadialLeaderWriterD.Write(Me, TryCast(DimensionCaster.Cast(DimensionFactory2.Find(DocumentAccess2.GetObjects(_doc), SelfHolder559.GetKey(Me))), LinearDimension))
                    RadialValueWriterD.Write(Me, SingletonSlot057.ToText(ObjectIdResolver.Resolve(RadialKeyResolverD.Resolve(Me))))
                End If
            Catch ex As Exception
            End Try
        End If

        ' Box group, gated on SingletonSlot062. It writes four pairs keyed by SelfHolder560 to
        ' SelfHolder563 in fixed order, each cast to LinearDimension with a ToText value.
        If FlagEvaluator.AreEqual(SingletonSlot062.GetValue(SingletonHolder476.GetSettings(SingletonHolder455.ActiveDocument())), DataTables.GetInt(2) <> 0, DataTables.GetInt(0) <> 0) Then
            Try
                FirstBoxLeaderWriter.Write(Me, TryCast(DimensionCaster.Cast(DimensionFactory2.Find(DocumentAccess2.GetObjects(_doc), SelfHolder560.GetKey(Me))), LinearDimension))
                BoxValueWriter1.Write(Me, SingletonSlot057.ToText(ObjectIdResolver.Resolve(BoxKeyResolver.Resolve(Me))))
                SecondBoxLeaderWriter.Write(Me, TryCast(DimensionCaster.Cast(DimensionFactory2.Find(DocumentAccess2.GetObjects(_doc), SelfHolder561.GetKey(Me))), LinearDimension))
                BoxValueWriter2.Write(Me, SingletonSlot057.ToText(ObjectIdResolver.Resolve(SecondBoxKeyResolver.Resolve(Me))))
                NegativeBoxLeaderWriter.Write(Me, TryCast(DimensionCaster.Cast(DimensionFactory2.Find(DocumentAccess2.GetObjects(_doc), SelfHolder562.GetKey(Me))), LinearDimension))
                BoxValueWriter3.Write(Me, SingletonSlot057.ToText(ObjectIdResolver.Resolve(NegativeBoxKeyResolver.Resolve(Me))))
                NegativeSecondBoxLeaderWriter.Write(Me, TryCast(DimensionCaster.Cast(DimensionFactory2.Find(DocumentAccess2.GetObjects(_doc), SelfHolder563.GetKey(Me))), LinearDimension))
                BoxValueWriter4.Write(Me, SingletonSlot057.ToText(ObjectIdResolver.Resolve(NegativeSecondBoxKeyResolver.Resolve(Me))))
            Catch ex As Exception
            End Try
        End If

        ' Text group, gated on SingletonSlot067. Its first five pairs are cast to RadialDimension,
        ' and their values are computed numerically rather than passed through as resolved text.
        If FlagEvaluator.AreEqual(SingletonSlot067.GetValue(SingletonHolder476.GetSettings(SingletonHolder455.ActiveDocument())), DataTables.GetInt(2) <> 0, DataTables.GetInt(0) <> 0) Then
            Try
                TextLeaderWriterA.Write(Me, TryCast(DimensionCaster.Cast(DimensionFactory2.Find(DocumentAccess2.GetObjects(_doc), SelfHolder564.GetKey(Me))), RadialDimension))
                ' The resolved key is converted to Double, multiplied by table double 31, then
                ' divided by table double 32, evaluated left to right. The result is formatted and
                ' then passed to ToText. For instance, were those entries 3 and 4, a resolved
                ' value of 12 would give 12*3/4 = 9 before formatting. Double division by zero
                ' gives Infinity or NaN rather than throwing.
                TextValueWriterA.Write(Me, SingletonSlot057.ToText(NumberFormatter.Format(ValueConverter2.ToDouble(ObjectIdResolver.Resolve(TextKeyResolverA.Resolve(Me))) * DataTables.GetDouble(31) / DataTables.GetDouble(32))))
                ' From here the keys come from InstanceHolder0014 through InstanceHolder0094
                ' instead of the SelfHolder series. The value calculation is the same for text
                ' pairs B to E.
                TextLeaderWriterB.Write(Me, TryCast(DimensionCaster.Cast(DimensionFactory2.Find(DocumentAccess2.GetObjects(_doc), InstanceHolder0014.GetKey(Me))), RadialDimension))
                TextValueWriterB.Write(Me, SingletonSlot057.ToText(NumberFormatter.Format(ValueConverter2.ToDouble(ObjectIdResolver.Resolve(TextKeyResolverB.Resolve(Me))) * DataTables.GetDouble(31) / DataTables.GetDouble(32))))
                TextLeaderWriterC.Write(Me, TryCast(DimensionCaster.Cast(DimensionFactory2.Find(DocumentAccess2.GetObjects(_doc), InstanceHolder0024.GetKey(Me))), RadialDimension))
                TextValueWriterC.Write(Me, SingletonSlot057.ToText(NumberFormatter.Format(ValueConverter2.ToDouble(ObjectIdResolver.Resolve(TextKeyResolverC.Resolve(Me))) * DataTables.GetDouble(31) / DataTables.GetDouble(32))))
                TextLeaderWriterD.Write(Me, TryCast(DimensionCaster.Cast(DimensionFactory2.Find(DocumentAccess2.GetObjects(_doc), InstanceHolder0034.GetKey(Me))), RadialDimension))
                TextValueWriterD.Write(Me, SingletonSlot057.ToText(NumberFormatter.Format(ValueConverter2.ToDouble(ObjectIdResolver.Resolve(TextKeyResolverD.Resolve(Me))) * DataTables.GetDouble(31) / DataTables.GetDouble(32))))
                TextLeaderWriterE.Write(Me, TryCast(DimensionCaster.Cast(DimensionFactory2.Find(DocumentAccess2.GetObjects(_doc), InstanceHolder0044.GetKey(Me))), RadialDimension))
                TextValueWriterE.Write(Me, SingletonSlot057.ToText(NumberFormatter.Format(ValueConverter2.ToDouble(ObjectIdResolver.Resolve(TextKeyResolverE.Resolve(Me))) * DataTables.GetDouble(31) / DataTables.GetDouble(32))))

                ' There is no ElseIf here. Only an exact match with table entry 1 writes the first
                ' and second angular pairs, keyed by InstanceHolder0054 and InstanceHolder0064.
                If DimensionTypeReader.Read(Me) = DataTables.GetDouble(1) Then
                    FirstDimensionWriter.Write(Me, TryCast(DimensionCaster.Cast(DimensionFactory2.Find(DocumentAccess2.GetObjects(_doc), InstanceHolder0054.GetKey(Me))), AngularDimension))
                    ' As with the other angular values, Combine pairs the resolved key with a
                    ' separate reading, here from FirstDistanceReader.
                    FirstDistanceWriter.Write(Me, SingletonSlot069.Combine(ObjectIdResolver.Resolve(FirstDimensionKeyResolver.Resolve(Me)), FirstDistanceReader.Read(Me)))
                    SecondDimensionWriter.Write(Me, TryCast(DimensionCaster.Cast(DimensionFactory2.Find(DocumentAccess2.GetObjects(_doc), InstanceHolder0064.GetKey(Me))), AngularDimension))
                    SecondDistanceWriter.Write(Me, SingletonSlot069.Combine(ObjectIdResolver.Resolve(SecondDimensionKeyResolver.Resolve(Me)), SecondDistanceReader.Read(Me)))
                End If

                ' Independent of the type check above. When enabled, it writes two angular pairs
                ' in order: ValueDimensionWriterB with key InstanceHolder0074, then
                ' ValueDimensionWriter with key InstanceHolder0084.
                If DimensionOptionReader.IsEnabled(Me) Then
                    ValueDimensionWriterB.Write(Me, TryCast(DimensionCaster.Cast(DimensionFactory2.Find(DocumentAccess2.GetObjects(_doc), InstanceHolder0074.GetKey(Me))), AngularDimension))
                    ValueCountWriter.Write(Me, SingletonSlot069.Combine(ObjectIdResolver.Resolve(ValueDimensionKeyResolver.Resolve(Me)), ValueCountReader.Read(Me)))
                    ValueDimensionWriter.Write(Me, TryCast(DimensionCaster.Cast(DimensionFactory2.Find(DocumentAccess2.GetObjects(_doc), InstanceHolder0084.GetKey(Me))), AngularDimension))
                    DimensionCountWriter.Write(Me, SingletonSlot069.Combine(ObjectIdResolver.Resolve(ValueDimensionKeyResolverA.Resolve(Me)), DimensionCountReader.Read(Me)))
                End If
            Catch ex As Exception
            End Try
        End If

        ' This group is gated on SingletonSlot071, a setting that only this function reads. It
        ' writes RadialDimension-cast pairs that depend on the dimension type.
        If FlagEvaluator.AreEqual(SingletonSlot071.GetValue(SingletonHolder476.GetSettings(SingletonHolder455.ActiveDocument())), DataTables.GetInt(2) <> 0, DataTables.GetInt(0) <> 0) Then
            Try
                ' An exact match with entry 1 writes a single pair keyed by InstanceHolder0094.
                ' Entry 58 writes the two arc pairs below, and entry 53 writes nothing. The type
                ' is reread in each arm.
                If DimensionTypeReader.Read(Me) = DataTables.GetDouble(1) Then
                    LinearDimensionWriter.Write(Me, TryCast(DimensionCaster.Cast(DimensionFactory2.Find(DocumentAccess2.GetObjects(_doc), InstanceHolder0094.GetKey(Me))), RadialDimension))
                    LinearValueWriter.Write(Me, SingletonSlot057.ToText(ObjectIdResolver.Resolve(LinearDimensionTagSource.Resolve(Me))))
                ElseIf DimensionTypeReader.Read(Me) = DataTables.GetDouble(58) Then
                    ' The arc pairs use keys InstanceHolder0104 and InstanceHolder0114 and take
                    ' ToText values from their own arc key resolvers.
                    ArcDimensionWriterA.Write(Me, TryCast(DimensionCaster.Cast(DimensionFactory2.Find(DocumentAccess2.GetObjects(_doc), InstanceHolder0104.GetKey(Me))), RadialDimension))
                    ArcValueWriterA.Write(Me, SingletonSlot057.ToText(ObjectIdResolver.Resolve(ArcDimensionKeyResolverA.Resolve(Me))))
                    ArcDimensionWriterB.Write(Me, TryCast(DimensionCaster.Cast(DimensionFactory2.Find(DocumentAccess2.GetObjects(_doc), InstanceHolder0114.GetKey(Me))), RadialDimension))
                    ArcValueWriterB.Write(Me, SingletonSlot057.ToText(ObjectIdResolver.Resolve(ArcDimensionKeyResolverB.Resolve(Me))))
                ElseIf DimensionTypeReader.Read(Me) = DataTables.GetDouble(53) Then

                End If
            Catch ex As Exception
            End Try
        End If

        ' Reached after every group, whether or not any gate passed or any step threw.
        Return Nothing
    End Function

End Class
