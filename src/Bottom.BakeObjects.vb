' Adds this component's prepared geometry to a Rhino document's object table. Which pieces go in
' depends on a code held in the shared document settings, on the component's kind values and on
' several setting flags. The code is matched against four StringTable entries in turn, and only
' the first matching branch runs. Each branch writes settings slot 213, adds its base objects, and
' then adds groups of objects, each group gated by one of the setting slots 055, 067, 071 or 072
' and often by kind tests. Most additions take geometry from one holder and record what the add
' call returns in another; a final step may then call SingletonHolder452.Run.
Imports Rhino
Imports Rhino.DocObjects

Partial Class Bottom

    ''' <summary>
    ''' Takes the target document as sender and sends every addition to
    ''' DocumentAccess2.GetObjects(sender). There is no Try block, so an exception from any add call
    ''' ends the method, and the objects already added stay in the document. The settings object is
    ''' fetched again through SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()) at
    ''' every use. Replacing those calls with one cached object is only equivalent if GetSettings
    ''' returns the same object for the whole call, and the code shown here does not establish that.
    ''' </summary>
    Friend Function BakeObjects(sender As RhinoDoc) As Boolean
        Dim settings As DocumentSettings = SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())
        ' This If and its three ElseIfs compare the code from ObjectKindResolver with StringTable
        ' entries 79155, 79106, 79134 and 79211, in that order. GetCode is called again for each
        ' test. If no entry matches, nothing is added, slot 213 is not written, and control goes
        ' straight to the final SingletonHolder452 step.
        If KeyMatcher.Matches(ObjectKindResolver.GetCode(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())), StringTable.GetString(79155)) Then
            ' Slot 213 of the settings is written before any object in this branch is added, so
            ' any code that reads the slot while the additions run sees the new value. This branch
            ' stores a fresh PlaneFactory2.Create() result there. The other branches store a value
            ' read from this instance.
            SingletonSlot213.SetValue(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()), PlaneFactory2.Create())
            ' This is the first branch's base object. Geometry from ObjectNameReader is added with
            ' the AttributeReader attribute set, and the value AddObject returns is handed to
            ' SingletonHolder303 with Me, so later code can find the added object through that
            ' holder.
            SingletonHolder303.SetValue(Me, ObjectFactory.AddObject(DocumentAccess2.GetObjects(sender), ObjectNameReader.GetValue(Me), AttributeReader.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
            ' In VB, And binds tighter than Or, so this reads: kind = GetDouble(1) Or (kind =
            ' GetDouble(58) And IsSet). Neither operator short-circuits, so IsSet(Me) is called
            ' even when the first comparison already holds. Example: a kind equal to the
            ' GetDouble(1) value adds the extra object whatever the flag says. A kind equal only
            ' to the GetDouble(58) value adds it only when IsSet(Me) returns True. The result goes
            ' to holder 325.
            If BottomKinds.GetKind(Me) = NumericConstants.GetDouble(1) Or BottomKinds.GetKind(Me) = NumericConstants.GetDouble(58) And ObjectFlagChecker.IsSet(Me) Then SingletonHolder325.SetValue(Me, ObjectFactory.AddObject(DocumentAccess2.GetObjects(sender), SingletonHolder324.GetValue(Me), AttributeReader.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
            ' This is the first of two blocks gated by the same slot-055 FlagEvaluator test. It
            ' adds seven objects through AttributeFactory2 with the AttributeReaderAlt attribute
            ' set, and their results go to holders 326 to 332 whatever the kind.
            If FlagEvaluator.Evaluate(SingletonSlot055.GetValue(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())), NumericConstants.GetInt(2) <> 0, NumericConstants.GetInt(0) <> 0) Then
                SingletonHolder326.SetValue(Me, AttributeFactory2.AddObject(DocumentAccess2.GetObjects(sender), SingletonHolder007.GetValue(Me), AttributeReaderAlt.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
                SingletonHolder327.SetValue(Me, AttributeFactory2.AddObject(DocumentAccess2.GetObjects(sender), SingletonHolder010.GetValue(Me), AttributeReaderAlt.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
                SingletonHolder328.SetValue(Me, AttributeFactory2.AddObject(DocumentAccess2.GetObjects(sender), SingletonHolder022.GetValue(Me), AttributeReaderAlt.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
                SingletonHolder329.SetValue(Me, AttributeFactory2.AddObject(DocumentAccess2.GetObjects(sender), SingletonHolder024.GetValue(Me), AttributeReaderAlt.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
                SingletonHolder330.SetValue(Me, AttributeFactory2.AddObject(DocumentAccess2.GetObjects(sender), SingletonHolder026.GetValue(Me), AttributeReaderAlt.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
                SingletonHolder331.SetValue(Me, AttributeFactory2.AddObject(DocumentAccess2.GetObjects(sender), SingletonHolder028.GetValue(Me), AttributeReaderAlt.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
                SingletonHolder332.SetValue(Me, AttributeFactory2.AddObject(DocumentAccess2.GetObjects(sender), SingletonHolder030.GetValue(Me), AttributeReaderAlt.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
                ' This kind test reads through ObjectTypeReaderAlt, not BottomKinds, which the
                ' neighbouring tests use. When it matches the GetDouble(21) value, four more
                ' objects from holders 012 to 018 are added, and their results go to holders 333
                ' to 336.
                If ObjectTypeReaderAlt.GetKind(Me) = NumericConstants.GetDouble(21) Then
                    SingletonHolder333.SetValue(Me, AttributeFactory2.AddObject(DocumentAccess2.GetObjects(sender), SingletonHolder012.GetValue(Me), AttributeReaderAlt.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
                    SingletonHolder334.SetValue(Me, AttributeFactory2.AddObject(DocumentAccess2.GetObjects(sender), SingletonHolder014.GetValue(Me), AttributeReaderAlt.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
                    SingletonHolder335.SetValue(Me, AttributeFactory2.AddObject(DocumentAccess2.GetObjects(sender), SingletonHolder016.GetValue(Me), AttributeReaderAlt.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
                    SingletonHolder336.SetValue(Me, AttributeFactory2.AddObject(DocumentAccess2.GetObjects(sender), SingletonHolder018.GetValue(Me), AttributeReaderAlt.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
                End If
                ' This has the same grouping as the single-line If above: a GetDouble(1) kind, or
                ' a GetDouble(58) kind with IsSet True. It adds one more AttributeReaderAlt
                ' object, from holder 020, and stores the result in holder 337.
                If BottomKinds.GetKind(Me) = NumericConstants.GetDouble(1) Or BottomKinds.GetKind(Me) = NumericConstants.GetDouble(58) And ObjectFlagChecker.IsSet(Me) Then SingletonHolder337.SetValue(Me, AttributeFactory2.AddObject(DocumentAccess2.GetObjects(sender), SingletonHolder020.GetValue(Me), AttributeReaderAlt.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
            End If
            ' The slot-055 test is evaluated again here rather than reusing the earlier result.
            ' This block's objects use the AttributeReaderShort set for stored results and
            ' AttributeReaderShortAlt for the adds whose results are discarded.
            If FlagEvaluator.Evaluate(SingletonSlot055.GetValue(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())), NumericConstants.GetInt(2) <> 0, NumericConstants.GetInt(0) <> 0) Then
                ' Only an ObjectTypeReaderAlt kind equal to the GetDouble(13) value gets this
                ' part. It has two groups, and in each, two additions store their results
                ' (338/339, then 343/344) and three follow whose results are not kept.
                If ObjectTypeReaderAlt.GetKind(Me) = NumericConstants.GetDouble(13) Then
                    SingletonHolder338.SetValue(Me, AttributeFactory2.AddObject(DocumentAccess2.GetObjects(sender), SingletonHolder032.GetValue(Me), AttributeReaderShort.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
                    SingletonHolder339.SetValue(Me, AttributeFactory2.AddObject(DocumentAccess2.GetObjects(sender), SingletonHolder034.GetValue(Me), AttributeReaderShort.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
                    ' These three calls ignore AddObject's return value, so nothing on this
                    ' instance refers to the objects added from holders 340 to 342. Any later
                    ' lookup of them has to go through the document itself.
                    ObjectFactory.AddObject(DocumentAccess2.GetObjects(sender), SingletonHolder340.GetValue(Me), AttributeReaderShortAlt.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())))
                    ObjectFactory.AddObject(DocumentAccess2.GetObjects(sender), SingletonHolder341.GetValue(Me), AttributeReaderShortAlt.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())))
                    ObjectFactory.AddObject(DocumentAccess2.GetObjects(sender), SingletonHolder342.GetValue(Me), AttributeReaderShortAlt.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())))
                    SingletonHolder343.SetValue(Me, AttributeFactory2.AddObject(DocumentAccess2.GetObjects(sender), SingletonHolder039.GetValue(Me), AttributeReaderShort.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
                    SingletonHolder344.SetValue(Me, AttributeFactory2.AddObject(DocumentAccess2.GetObjects(sender), SingletonHolder041.GetValue(Me), AttributeReaderShort.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
                    ' The second group has the same shape: holders 345 to 347 supply geometry for
                    ' adds whose results are dropped, using the ShortAlt attributes.
                    ObjectFactory.AddObject(DocumentAccess2.GetObjects(sender), SingletonHolder345.GetValue(Me), AttributeReaderShortAlt.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())))
                    ObjectFactory.AddObject(DocumentAccess2.GetObjects(sender), SingletonHolder346.GetValue(Me), AttributeReaderShortAlt.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())))
                    ObjectFactory.AddObject(DocumentAccess2.GetObjects(sender), SingletonHolder347.GetValue(Me), AttributeReaderShortAlt.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())))
                End If
                ' These additions run for every kind once the slot-055 test passes. Holders
                ' 348/349 and 353/354 keep results. The adds from holders 350 to 352 and 355 to
                ' 357 keep nothing.
                SingletonHolder348.SetValue(Me, AttributeFactory2.AddObject(DocumentAccess2.GetObjects(sender), SingletonHolder046.GetValue(Me), AttributeReaderShort.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
                SingletonHolder349.SetValue(Me, AttributeFactory2.AddObject(DocumentAccess2.GetObjects(sender), SingletonHolder048.GetValue(Me), AttributeReaderShort.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
                ObjectFactory.AddObject(DocumentAccess2.GetObjects(sender), SingletonHolder350.GetValue(Me), AttributeReaderShortAlt.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())))
                ObjectFactory.AddObject(DocumentAccess2.GetObjects(sender), SingletonHolder351.GetValue(Me), AttributeReaderShortAlt.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())))
                ObjectFactory.AddObject(DocumentAccess2.GetObjects(sender), SingletonHolder352.GetValue(Me), AttributeReaderShortAlt.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())))
                SingletonHolder353.SetValue(Me, AttributeFactory2.AddObject(DocumentAccess2.GetObjects(sender), SingletonHolder053.GetValue(Me), AttributeReaderShort.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
                SingletonHolder354.SetValue(Me, AttributeFactory2.AddObject(DocumentAccess2.GetObjects(sender), SingletonHolder055.GetValue(Me), AttributeReaderShort.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
                ObjectFactory.AddObject(DocumentAccess2.GetObjects(sender), SingletonHolder355.GetValue(Me), AttributeReaderShortAlt.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())))
                ObjectFactory.AddObject(DocumentAccess2.GetObjects(sender), SingletonHolder356.GetValue(Me), AttributeReaderShortAlt.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())))
                ObjectFactory.AddObject(DocumentAccess2.GetObjects(sender), SingletonHolder357.GetValue(Me), AttributeReaderShortAlt.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())))
            End If
            ' Slot 067 gates three additions through AttributeCreatorAlt with the
            ' AttributeReaderShort set. Their sources are holders 064, 066 and 068, the results go
            ' to holders 358 to 360, and no kind test applies.
            If FlagEvaluator.Evaluate(SingletonSlot067.GetValue(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())), NumericConstants.GetInt(2) <> 0, NumericConstants.GetInt(0) <> 0) Then
                SingletonHolder358.SetValue(Me, AttributeCreatorAlt.AddObject(DocumentAccess2.GetObjects(sender), SingletonHolder064.GetValue(Me), AttributeReaderShort.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
                SingletonHolder359.SetValue(Me, AttributeCreatorAlt.AddObject(DocumentAccess2.GetObjects(sender), SingletonHolder066.GetValue(Me), AttributeReaderShort.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
                SingletonHolder360.SetValue(Me, AttributeCreatorAlt.AddObject(DocumentAccess2.GetObjects(sender), SingletonHolder068.GetValue(Me), AttributeReaderShort.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
            End If
            ' Slot 071 gates two more AttributeCreatorAlt additions, from holders 060 and 062 into
            ' 361 and 362, and only when the ObjectTypeReaderAlt kind matches the GetDouble(21)
            ' value. Both conditions must hold.
            If FlagEvaluator.Evaluate(SingletonSlot071.GetValue(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())), NumericConstants.GetInt(2) <> 0, NumericConstants.GetInt(0) <> 0) Then
                If ObjectTypeReaderAlt.GetKind(Me) = NumericConstants.GetDouble(21) Then
                    SingletonHolder361.SetValue(Me, AttributeCreatorAlt.AddObject(DocumentAccess2.GetObjects(sender), SingletonHolder060.GetValue(Me), AttributeReaderShort.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
                    SingletonHolder362.SetValue(Me, AttributeCreatorAlt.AddObject(DocumentAccess2.GetObjects(sender), SingletonHolder062.GetValue(Me), AttributeReaderShort.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
                End If
            End If
            If FlagEvaluator.Evaluate(SingletonSlot072.GetValue(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())), NumericConstants.GetInt(2) <> 0, NumericConstants.GetInt(0) <> 0) Then
            End If
        ElseIf KeyMatcher.Matches(ObjectKindResolver.GetCode(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())), StringTable.GetString(79106)) Then
            ' In the second branch (key 79106), slot 213 takes ViewNameReader's value for this
            ' instance before anything is added, keeping the same write-then-add order as the
            ' first branch.
            SingletonSlot213.SetValue(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()), ViewNameReader.GetValue(Me))
            ' This branch has two base objects with the AttributeReader set. The result for holder
            ' 304's geometry is kept in holder 305, and the add from holder 075 discards its
            ' return value.
            SingletonHolder305.SetValue(Me, ObjectFactory.AddObject(DocumentAccess2.GetObjects(sender), SingletonHolder304.GetValue(Me), AttributeReader.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
            ObjectFactory.AddObject(DocumentAccess2.GetObjects(sender), SingletonHolder075.GetValue(Me), AttributeReader.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())))
            ' From here on, this branch reads the kind only through BottomKinds. In the slot-055
            ' block, the tests for 13, 58 and 21 are separate Ifs rather than one chain, so a
            ' single kind can pass more than one of them and get several sets of additions.
            If FlagEvaluator.Evaluate(SingletonSlot055.GetValue(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())), NumericConstants.GetInt(2) <> 0, NumericConstants.GetInt(0) <> 0) Then
                If BottomKinds.GetKind(Me) = NumericConstants.GetDouble(13) Then
                    ' A kind matching the GetDouble(13) value gets five AttributeReaderAlt
                    ' additions, from holders 079 to 087 into holders 363 to 367.
                    SingletonHolder363.SetValue(Me, AttributeFactory2.AddObject(DocumentAccess2.GetObjects(sender), SingletonHolder079.GetValue(Me), AttributeReaderAlt.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
                    SingletonHolder364.SetValue(Me, AttributeFactory2.AddObject(DocumentAccess2.GetObjects(sender), SingletonHolder081.GetValue(Me), AttributeReaderAlt.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
                    SingletonHolder365.SetValue(Me, AttributeFactory2.AddObject(DocumentAccess2.GetObjects(sender), SingletonHolder083.GetValue(Me), AttributeReaderAlt.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
                    SingletonHolder366.SetValue(Me, AttributeFactory2.AddObject(DocumentAccess2.GetObjects(sender), SingletonHolder085.GetValue(Me), AttributeReaderAlt.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
                    SingletonHolder367.SetValue(Me, AttributeFactory2.AddObject(DocumentAccess2.GetObjects(sender), SingletonHolder087.GetValue(Me), AttributeReaderAlt.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
                End If
                If BottomKinds.GetKind(Me) = NumericConstants.GetDouble(58) Then
                    ' A kind matching the GetDouble(58) value adds two objects from the same
                    ' source holders (083 and 085) into the same result holders (365 and 366) as
                    ' the 13 case. Because the 21 chain below is a separate If, this kind also
                    ' reaches the 1-or-58 arms. Holder 365 then ends up holding whichever of its
                    ' SetValue calls ran last.
                    SingletonHolder365.SetValue(Me, AttributeFactory2.AddObject(DocumentAccess2.GetObjects(sender), SingletonHolder083.GetValue(Me), AttributeReaderAlt.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
                    SingletonHolder366.SetValue(Me, AttributeFactory2.AddObject(DocumentAccess2.GetObjects(sender), SingletonHolder085.GetValue(Me), AttributeReaderAlt.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
                End If
                If BottomKinds.GetKind(Me) = NumericConstants.GetDouble(21) Then
                    ' A kind matching the GetDouble(21) value takes this first arm, so the two
                    ' 1-or-58 arms below are not tested. It gets six objects: holders 363, 364,
                    ' 365, 367, 368 and 369. Holder 366 is not among them.
                    SingletonHolder363.SetValue(Me, AttributeFactory2.AddObject(DocumentAccess2.GetObjects(sender), SingletonHolder079.GetValue(Me), AttributeReaderAlt.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
                    SingletonHolder364.SetValue(Me, AttributeFactory2.AddObject(DocumentAccess2.GetObjects(sender), SingletonHolder081.GetValue(Me), AttributeReaderAlt.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
                    SingletonHolder365.SetValue(Me, AttributeFactory2.AddObject(DocumentAccess2.GetObjects(sender), SingletonHolder083.GetValue(Me), AttributeReaderAlt.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
                    SingletonHolder367.SetValue(Me, AttributeFactory2.AddObject(DocumentAccess2.GetObjects(sender), SingletonHolder087.GetValue(Me), AttributeReaderAlt.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
                    SingletonHolder368.SetValue(Me, AttributeFactory2.AddObject(DocumentAccess2.GetObjects(sender), SingletonHolder133.GetValue(Me), AttributeReaderAlt.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
                    SingletonHolder369.SetValue(Me, AttributeFactory2.AddObject(DocumentAccess2.GetObjects(sender), SingletonHolder135.GetValue(Me), AttributeReaderAlt.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
                ElseIf BottomKinds.GetKind(Me) = NumericConstants.GetDouble(1) Or BottomKinds.GetKind(Me) = NumericConstants.GetDouble(58) And If(ObjectFlagChecker.IsSet(Me), 1, 0) = NumericConstants.GetInt(0) Then
                    ' The two 1-or-58 arms start with the same kind = GetDouble(1) test, and
                    ' ElseIf stops at the first match. So once the 21 test has failed, such a kind
                    ' always lands here, and the later arm can only be reached through its
                    ' GetDouble(58) And IsSet part. Here the flag is turned into 1 or 0 and
                    ' compared with GetInt(0). This arm adds the same six objects as the 21 arm.
                    SingletonHolder363.SetValue(Me, AttributeFactory2.AddObject(DocumentAccess2.GetObjects(sender), SingletonHolder079.GetValue(Me), AttributeReaderAlt.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
                    SingletonHolder364.SetValue(Me, AttributeFactory2.AddObject(DocumentAccess2.GetObjects(sender), SingletonHolder081.GetValue(Me), AttributeReaderAlt.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
                    SingletonHolder365.SetValue(Me, AttributeFactory2.AddObject(DocumentAccess2.GetObjects(sender), SingletonHolder083.GetValue(Me), AttributeReaderAlt.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
                    SingletonHolder367.SetValue(Me, AttributeFactory2.AddObject(DocumentAccess2.GetObjects(sender), SingletonHolder087.GetValue(Me), AttributeReaderAlt.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
                    SingletonHolder368.SetValue(Me, AttributeFactory2.AddObject(DocumentAccess2.GetObjects(sender), SingletonHolder133.GetValue(Me), AttributeReaderAlt.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
                    SingletonHolder369.SetValue(Me, AttributeFactory2.AddObject(DocumentAccess2.GetObjects(sender), SingletonHolder135.GetValue(Me), AttributeReaderAlt.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
                ElseIf BottomKinds.GetKind(Me) = NumericConstants.GetDouble(1) Or BottomKinds.GetKind(Me) = NumericConstants.GetDouble(58) And ObjectFlagChecker.IsSet(Me) Then
                    ' This arm is reached through a GetDouble(58) kind with IsSet(Me) True. It
                    ' adds the six objects of the arms above, plus two more from holders 166 and
                    ' 168 into holders 370 and 371.
                    SingletonHolder363.SetValue(Me, AttributeFactory2.AddObject(DocumentAccess2.GetObjects(sender), SingletonHolder079.GetValue(Me), AttributeReaderAlt.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
                    SingletonHolder364.SetValue(Me, AttributeFactory2.AddObject(DocumentAccess2.GetObjects(sender), SingletonHolder081.GetValue(Me), AttributeReaderAlt.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
                    SingletonHolder365.SetValue(Me, AttributeFactory2.AddObject(DocumentAccess2.GetObjects(sender), SingletonHolder083.GetValue(Me), AttributeReaderAlt.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
                    SingletonHolder367.SetValue(Me, AttributeFactory2.AddObject(DocumentAccess2.GetObjects(sender), SingletonHolder087.GetValue(Me), AttributeReaderAlt.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
                    SingletonHolder368.SetValue(Me, AttributeFactory2.AddObject(DocumentAccess2.GetObjects(sender), SingletonHolder133.GetValue(Me), AttributeReaderAlt.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
                    SingletonHolder369.SetValue(Me, AttributeFactory2.AddObject(DocumentAccess2.GetObjects(sender), SingletonHolder135.GetValue(Me), AttributeReaderAlt.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
                    SingletonHolder370.SetValue(Me, AttributeFactory2.AddObject(DocumentAccess2.GetObjects(sender), SingletonHolder166.GetValue(Me), AttributeReaderAlt.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
                    SingletonHolder371.SetValue(Me, AttributeFactory2.AddObject(DocumentAccess2.GetObjects(sender), SingletonHolder168.GetValue(Me), AttributeReaderAlt.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
                End If
            End If
            ' This is a second slot-055 block in this branch. Results that are stored use
            ' AttributeReaderAlt, and adds whose results are dropped use AttributeReaderLong.
            ' Objects come in groups of two stored additions followed by three unstored ones.
            If FlagEvaluator.Evaluate(SingletonSlot055.GetValue(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())), NumericConstants.GetInt(2) <> 0, NumericConstants.GetInt(0) <> 0) Then
                If BottomKinds.GetKind(Me) = NumericConstants.GetDouble(13) Then
                    ' A kind matching the GetDouble(13) value gets four groups. Results are kept
                    ' in 372/373, 377/378, 382/383 and 387/388. The unstored adds come from
                    ' holders 374–376, 379–381, 384–386 and 389–391.
                    SingletonHolder372.SetValue(Me, AttributeFactory2.AddObject(DocumentAccess2.GetObjects(sender), SingletonHolder089.GetValue(Me), AttributeReaderAlt.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
                    SingletonHolder373.SetValue(Me, AttributeFactory2.AddObject(DocumentAccess2.GetObjects(sender), SingletonHolder091.GetValue(Me), AttributeReaderAlt.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
                    ObjectFactory.AddObject(DocumentAccess2.GetObjects(sender), SingletonHolder374.GetValue(Me), AttributeReaderLong.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())))
                    ObjectFactory.AddObject(DocumentAccess2.GetObjects(sender), SingletonHolder375.GetValue(Me), AttributeReaderLong.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())))
                    ObjectFactory.AddObject(DocumentAccess2.GetObjects(sender), SingletonHolder376.GetValue(Me), AttributeReaderLong.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())))
                    SingletonHolder377.SetValue(Me, AttributeFactory2.AddObject(DocumentAccess2.GetObjects(sender), SingletonHolder096.GetValue(Me), AttributeReaderAlt.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
                    SingletonHolder378.SetValue(Me, AttributeFactory2.AddObject(DocumentAccess2.GetObjects(sender), SingletonHolder098.GetValue(Me), AttributeReaderAlt.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
                    ObjectFactory.AddObject(DocumentAccess2.GetObjects(sender), SingletonHolder379.GetValue(Me), AttributeReaderLong.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())))
                    ObjectFactory.AddObject(DocumentAccess2.GetObjects(sender), SingletonHolder380.GetValue(Me), AttributeReaderLong.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())))
                    ObjectFactory.AddObject(DocumentAccess2.GetObjects(sender), SingletonHolder381.GetValue(Me), AttributeReaderLong.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())))
                    SingletonHolder382.SetValue(Me, AttributeFactory2.AddObject(DocumentAccess2.GetObjects(sender), SingletonHolder103.GetValue(Me), AttributeReaderAlt.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
                    SingletonHolder383.SetValue(Me, AttributeFactory2.AddObject(DocumentAccess2.GetObjects(sender), SingletonHolder105.GetValue(Me), AttributeReaderAlt.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
                    ObjectFactory.AddObject(DocumentAccess2.GetObjects(sender), SingletonHolder384.GetValue(Me), AttributeReaderLong.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())))
                    ObjectFactory.AddObject(DocumentAccess2.GetObjects(sender), SingletonHolder385.GetValue(Me), AttributeReaderLong.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())))
                    ObjectFactory.AddObject(DocumentAccess2.GetObjects(sender), SingletonHolder386.GetValue(Me), AttributeReaderLong.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())))
                    SingletonHolder387.SetValue(Me, AttributeFactory2.AddObject(DocumentAccess2.GetObjects(sender), SingletonHolder110.GetValue(Me), AttributeReaderAlt.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
                    SingletonHolder388.SetValue(Me, AttributeFactory2.AddObject(DocumentAccess2.GetObjects(sender), SingletonHolder112.GetValue(Me), AttributeReaderAlt.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
                    ObjectFactory.AddObject(DocumentAccess2.GetObjects(sender), SingletonHolder389.GetValue(Me), AttributeReaderLong.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())))
                    ObjectFactory.AddObject(DocumentAccess2.GetObjects(sender), SingletonHolder390.GetValue(Me), AttributeReaderLong.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())))
                    ObjectFactory.AddObject(DocumentAccess2.GetObjects(sender), SingletonHolder391.GetValue(Me), AttributeReaderLong.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())))
                End If
                If BottomKinds.GetKind(Me) = NumericConstants.GetDouble(58) Then
                    ' A kind matching the GetDouble(58) value gets only the last two of those
                    ' groups: 382/383 and 387/388, with their unstored adds. As in the block
                    ' above, the separate If lets the 21 chain below run for this kind too.
                    SingletonHolder382.SetValue(Me, AttributeFactory2.AddObject(DocumentAccess2.GetObjects(sender), SingletonHolder103.GetValue(Me), AttributeReaderAlt.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
                    SingletonHolder383.SetValue(Me, AttributeFactory2.AddObject(DocumentAccess2.GetObjects(sender), SingletonHolder105.GetValue(Me), AttributeReaderAlt.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
                    ObjectFactory.AddObject(DocumentAccess2.GetObjects(sender), SingletonHolder384.GetValue(Me), AttributeReaderLong.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())))
                    ObjectFactory.AddObject(DocumentAccess2.GetObjects(sender), SingletonHolder385.GetValue(Me), AttributeReaderLong.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())))
                    ObjectFactory.AddObject(DocumentAccess2.GetObjects(sender), SingletonHolder386.GetValue(Me), AttributeReaderLong.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())))
                    SingletonHolder387.SetValue(Me, AttributeFactory2.AddObject(DocumentAccess2.GetObjects(sender), SingletonHolder110.GetValue(Me), AttributeReaderAlt.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
                    SingletonHolder388.SetValue(Me, AttributeFactory2.AddObject(DocumentAccess2.GetObjects(sender), SingletonHolder112.GetValue(Me), AttributeReaderAlt.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
                    ObjectFactory.AddObject(DocumentAccess2.GetObjects(sender), SingletonHolder389.GetValue(Me), AttributeReaderLong.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())))
                    ObjectFactory.AddObject(DocumentAccess2.GetObjects(sender), SingletonHolder390.GetValue(Me), AttributeReaderLong.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())))
                    ObjectFactory.AddObject(DocumentAccess2.GetObjects(sender), SingletonHolder391.GetValue(Me), AttributeReaderLong.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())))
                End If
                If BottomKinds.GetKind(Me) = NumericConstants.GetDouble(21) Then
                    ' A kind matching the GetDouble(21) value gets the first two groups of the 13
                    ' list and then two groups of its own. Those are stored in 392/393 and
                    ' 397/398, with unstored adds from holders 394–396 and 399–401. This arm ends
                    ' the chain, so the 1-or-58 arms are skipped.
                    SingletonHolder372.SetValue(Me, AttributeFactory2.AddObject(DocumentAccess2.GetObjects(sender), SingletonHolder089.GetValue(Me), AttributeReaderAlt.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
                    SingletonHolder373.SetValue(Me, AttributeFactory2.AddObject(DocumentAccess2.GetObjects(sender), SingletonHolder091.GetValue(Me), AttributeReaderAlt.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
                    ObjectFactory.AddObject(DocumentAccess2.GetObjects(sender), SingletonHolder374.GetValue(Me), AttributeReaderLong.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())))
                    ObjectFactory.AddObject(DocumentAccess2.GetObjects(sender), SingletonHolder375.GetValue(Me), AttributeReaderLong.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())))
                    ObjectFactory.AddObject(DocumentAccess2.GetObjects(sender), SingletonHolder376.GetValue(Me), AttributeReaderLong.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())))
                    SingletonHolder377.SetValue(Me, AttributeFactory2.AddObject(DocumentAccess2.GetObjects(sender), SingletonHolder096.GetValue(Me), AttributeReaderAlt.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
                    SingletonHolder378.SetValue(Me, AttributeFactory2.AddObject(DocumentAccess2.GetObjects(sender), SingletonHolder098.GetValue(Me), AttributeReaderAlt.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
                    ObjectFactory.AddObject(DocumentAccess2.GetObjects(sender), SingletonHolder379.GetValue(Me), AttributeReaderLong.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())))
                    ObjectFactory.AddObject(DocumentAccess2.GetObjects(sender), SingletonHolder380.GetValue(Me), AttributeReaderLong.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())))
                    ObjectFactory.AddObject(DocumentAccess2.GetObjects(sender), SingletonHolder381.GetValue(Me), AttributeReaderLong.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())))
                    SingletonHolder392.SetValue(Me, AttributeFactory2.AddObject(DocumentAccess2.GetObjects(sender), SingletonHolder137.GetValue(Me), AttributeReaderAlt.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
                    SingletonHolder393.SetValue(Me, AttributeFactory2.AddObject(DocumentAccess2.GetObjects(sender), SingletonHolder139.GetValue(Me), AttributeReaderAlt.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
                    ObjectFactory.AddObject(DocumentAccess2.GetObjects(sender), SingletonHolder394.GetValue(Me), AttributeReaderLong.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())))
                    ObjectFactory.AddObject(DocumentAccess2.GetObjects(sender), SingletonHolder395.GetValue(Me), AttributeReaderLong.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())))
                    ObjectFactory.AddObject(DocumentAccess2.GetObjects(sender), SingletonHolder396.GetValue(Me), AttributeReaderLong.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())))
                    SingletonHolder397.SetValue(Me, AttributeFactory2.AddObject(DocumentAccess2.GetObjects(sender), SingletonHolder144.GetValue(Me), AttributeReaderAlt.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
                    SingletonHolder398.SetValue(Me, AttributeFactory2.AddObject(DocumentAccess2.GetObjects(sender), SingletonHolder146.GetValue(Me), AttributeReaderAlt.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
                    ObjectFactory.AddObject(DocumentAccess2.GetObjects(sender), SingletonHolder399.GetValue(Me), AttributeReaderLong.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())))
                    ObjectFactory.AddObject(DocumentAccess2.GetObjects(sender), SingletonHolder400.GetValue(Me), AttributeReaderLong.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())))
                    ObjectFactory.AddObject(DocumentAccess2.GetObjects(sender), SingletonHolder401.GetValue(Me), AttributeReaderLong.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())))
                ElseIf BottomKinds.GetKind(Me) = NumericConstants.GetDouble(1) Or BottomKinds.GetKind(Me) = NumericConstants.GetDouble(58) And If(ObjectFlagChecker.IsSet(Me), 1, 0) = NumericConstants.GetInt(0) Then
                    ' This uses the same Or/And grouping as the earlier arms, so a GetDouble(1)
                    ' kind that failed the 21 test always ends here. The first two groups match
                    ' the 21 arm's. The tests that follow trim the last two groups.
                    SingletonHolder372.SetValue(Me, AttributeFactory2.AddObject(DocumentAccess2.GetObjects(sender), SingletonHolder089.GetValue(Me), AttributeReaderAlt.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
                    SingletonHolder373.SetValue(Me, AttributeFactory2.AddObject(DocumentAccess2.GetObjects(sender), SingletonHolder091.GetValue(Me), AttributeReaderAlt.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
                    ObjectFactory.AddObject(DocumentAccess2.GetObjects(sender), SingletonHolder374.GetValue(Me), AttributeReaderLong.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())))
                    ObjectFactory.AddObject(DocumentAccess2.GetObjects(sender), SingletonHolder375.GetValue(Me), AttributeReaderLong.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())))
                    ObjectFactory.AddObject(DocumentAccess2.GetObjects(sender), SingletonHolder376.GetValue(Me), AttributeReaderLong.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())))
                    SingletonHolder377.SetValue(Me, AttributeFactory2.AddObject(DocumentAccess2.GetObjects(sender), SingletonHolder096.GetValue(Me), AttributeReaderAlt.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
                    SingletonHolder378.SetValue(Me, AttributeFactory2.AddObject(DocumentAccess2.GetObjects(sender), SingletonHolder098.GetValue(Me), AttributeReaderAlt.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
                    ObjectFactory.AddObject(DocumentAccess2.GetObjects(sender), SingletonHolder379.GetValue(Me), AttributeReaderLong.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())))
                    ObjectFactory.AddObject(DocumentAccess2.GetObjects(sender), SingletonHolder380.GetValue(Me), AttributeReaderLong.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())))
                    ObjectFactory.AddObject(DocumentAccess2.GetObjects(sender), SingletonHolder381.GetValue(Me), AttributeReaderLong.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())))
                    ' If(kind = GetDouble(58), 1, 0) turns the kind test into a number before it
                    ' is compared with GetInt(0). A kind that does not match the GetDouble(58)
                    ' value gives 0 here. When the comparison holds, the holder-392 addition and
                    ' the adds from 394 and 395 run.
                    If If(BottomKinds.GetKind(Me) = NumericConstants.GetDouble(58), 1, 0) = NumericConstants.GetInt(0) Then
                        SingletonHolder392.SetValue(Me, AttributeFactory2.AddObject(DocumentAccess2.GetObjects(sender), SingletonHolder137.GetValue(Me), AttributeReaderAlt.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
                        ' SecondaryFlagChecker, also converted to 1 or 0 and compared with
                        ' GetInt(0), separately decides the holder-393 addition and the add from
                        ' holder 396 two lines down. The adds from 394 and 395 do not depend on
                        ' it.
                        If If(SecondaryFlagChecker.IsSet(Me), 1, 0) = NumericConstants.GetInt(0) Then SingletonHolder393.SetValue(Me, AttributeFactory2.AddObject(DocumentAccess2.GetObjects(sender), SingletonHolder139.GetValue(Me), AttributeReaderAlt.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
                        ObjectFactory.AddObject(DocumentAccess2.GetObjects(sender), SingletonHolder394.GetValue(Me), AttributeReaderLong.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())))
                        ObjectFactory.AddObject(DocumentAccess2.GetObjects(sender), SingletonHolder395.GetValue(Me), AttributeReaderLong.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())))
                        If If(SecondaryFlagChecker.IsSet(Me), 1, 0) = NumericConstants.GetInt(0) Then ObjectFactory.AddObject(DocumentAccess2.GetObjects(sender), SingletonHolder396.GetValue(Me), AttributeReaderLong.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())))
                    End If
                    ' These lines are outside the 58 block above but use the same 1-or-0 test.
                    ' That test decides holder 397's addition and the add from holder 401. The
                    ' holder-398 addition and the adds from 399 and 400 run whenever this arm is
                    ' taken.
                    If If(BottomKinds.GetKind(Me) = NumericConstants.GetDouble(58), 1, 0) = NumericConstants.GetInt(0) Then SingletonHolder397.SetValue(Me, AttributeFactory2.AddObject(DocumentAccess2.GetObjects(sender), SingletonHolder144.GetValue(Me), AttributeReaderAlt.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
                    SingletonHolder398.SetValue(Me, AttributeFactory2.AddObject(DocumentAccess2.GetObjects(sender), SingletonHolder146.GetValue(Me), AttributeReaderAlt.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
                    ObjectFactory.AddObject(DocumentAccess2.GetObjects(sender), SingletonHolder399.GetValue(Me), AttributeReaderLong.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())))
                    ObjectFactory.AddObject(DocumentAccess2.GetObjects(sender), SingletonHolder400.GetValue(Me), AttributeReaderLong.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())))
                    If If(BottomKinds.GetKind(Me) = NumericConstants.GetDouble(58), 1, 0) = NumericConstants.GetInt(0) Then ObjectFactory.AddObject(DocumentAccess2.GetObjects(sender), SingletonHolder401.GetValue(Me), AttributeReaderLong.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())))
                ElseIf BottomKinds.GetKind(Me) = NumericConstants.GetDouble(1) Or BottomKinds.GetKind(Me) = NumericConstants.GetDouble(58) And ObjectFlagChecker.IsSet(Me) Then
                    ' This arm is reached through a GetDouble(58) kind with IsSet(Me) True. It
                    ' adds the same two leading groups. The 58 test, in the same 1-or-0 form, then
                    ' gates the whole 392–396 group and the holder-397 addition.
                    ' SecondaryFlagChecker plays no part in this arm.
                    SingletonHolder372.SetValue(Me, AttributeFactory2.AddObject(DocumentAccess2.GetObjects(sender), SingletonHolder089.GetValue(Me), AttributeReaderAlt.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
                    SingletonHolder373.SetValue(Me, AttributeFactory2.AddObject(DocumentAccess2.GetObjects(sender), SingletonHolder091.GetValue(Me), AttributeReaderAlt.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
                    ObjectFactory.AddObject(DocumentAccess2.GetObjects(sender), SingletonHolder374.GetValue(Me), AttributeReaderLong.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())))
                    ObjectFactory.AddObject(DocumentAccess2.GetObjects(sender), SingletonHolder375.GetValue(Me), AttributeReaderLong.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())))
                    ObjectFactory.AddObject(DocumentAccess2.GetObjects(sender), SingletonHolder376.GetValue(Me), AttributeReaderLong.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())))
                    SingletonHolder377.SetValue(Me, AttributeFactory2.AddObject(DocumentAccess2.GetObjects(sender), SingletonHolder096.GetValue(Me), AttributeReaderAlt.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
                    SingletonHolder378.SetValue(Me, AttributeFactory2.AddObject(DocumentAccess2.GetObjects(sender), SingletonHolder098.GetValue(Me), AttributeReaderAlt.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
                    ObjectFactory.AddObject(DocumentAccess2.GetObjects(sender), SingletonHolder379.GetValue(Me), AttributeReaderLong.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())))
                    ObjectFactory.AddObject(DocumentAccess2.GetObjects(sender), SingletonHolder380.GetValue(Me), AttributeReaderLong.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())))
                    ObjectFactory.AddObject(DocumentAccess2.GetObjects(sender), SingletonHolder381.GetValue(Me), AttributeReaderLong.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())))
                    If If(BottomKinds.GetKind(Me) = NumericConstants.GetDouble(58), 1, 0) = NumericConstants.GetInt(0) Then
                        SingletonHolder392.SetValue(Me, AttributeFactory2.AddObject(DocumentAccess2.GetObjects(sender), SingletonHolder137.GetValue(Me), AttributeReaderAlt.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
                        SingletonHolder393.SetValue(Me, AttributeFactory2.AddObject(DocumentAccess2.GetObjects(sender), SingletonHolder139.GetValue(Me), AttributeReaderAlt.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
                        ObjectFactory.AddObject(DocumentAccess2.GetObjects(sender), SingletonHolder394.GetValue(Me), AttributeReaderLong.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())))
                        ObjectFactory.AddObject(DocumentAccess2.GetObjects(sender), SingletonHolder395.GetValue(Me), AttributeReaderLong.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())))
                        ObjectFactory.AddObject(DocumentAccess2.GetObjects(sender), SingletonHolder396.GetValue(Me), AttributeReaderLong.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())))
                    End If
                    If If(BottomKinds.GetKind(Me) = NumericConstants.GetDouble(58), 1, 0) = NumericConstants.GetInt(0) Then SingletonHolder397.SetValue(Me, AttributeFactory2.AddObject(DocumentAccess2.GetObjects(sender), SingletonHolder144.GetValue(Me), AttributeReaderAlt.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
                    ' These additions are not under any test: the holder-398 addition and the adds
                    ' from holders 399, 400 and 401 run every time this arm is taken, including
                    ' the 401 add, which is conditional in the arm above.
                    SingletonHolder398.SetValue(Me, AttributeFactory2.AddObject(DocumentAccess2.GetObjects(sender), SingletonHolder146.GetValue(Me), AttributeReaderAlt.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
                    ObjectFactory.AddObject(DocumentAccess2.GetObjects(sender), SingletonHolder399.GetValue(Me), AttributeReaderLong.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())))
                    ObjectFactory.AddObject(DocumentAccess2.GetObjects(sender), SingletonHolder400.GetValue(Me), AttributeReaderLong.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())))
                    ObjectFactory.AddObject(DocumentAccess2.GetObjects(sender), SingletonHolder401.GetValue(Me), AttributeReaderLong.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())))
                End If
            End If
            ' In this branch, slot 067 adds through ObjectCreator with AttributeReaderAlt and
            ' stores every result. The 13 and 58 tests are again separate Ifs, followed by a
            ' 21-then-1-or-58 chain.
            If FlagEvaluator.Evaluate(SingletonSlot067.GetValue(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())), NumericConstants.GetInt(2) <> 0, NumericConstants.GetInt(0) <> 0) Then
                If BottomKinds.GetKind(Me) = NumericConstants.GetDouble(13) Then
                    ' A kind matching the GetDouble(13) value gets eight additions into holders
                    ' 402 to 409. Holder 404's geometry comes from source holder 117 even though
                    ' it is added after those from holders 119 and 121, so source and result
                    ' numbering do not run in step.
                    SingletonHolder402.SetValue(Me, ObjectCreator.AddObject(DocumentAccess2.GetObjects(sender), SingletonHolder119.GetValue(Me), AttributeReaderAlt.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
                    SingletonHolder403.SetValue(Me, ObjectCreator.AddObject(DocumentAccess2.GetObjects(sender), SingletonHolder121.GetValue(Me), AttributeReaderAlt.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
                    SingletonHolder404.SetValue(Me, ObjectCreator.AddObject(DocumentAccess2.GetObjects(sender), SingletonHolder117.GetValue(Me), AttributeReaderAlt.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
                    SingletonHolder405.SetValue(Me, ObjectCreator.AddObject(DocumentAccess2.GetObjects(sender), SingletonHolder123.GetValue(Me), AttributeReaderAlt.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
                    SingletonHolder406.SetValue(Me, ObjectCreator.AddObject(DocumentAccess2.GetObjects(sender), SingletonHolder125.GetValue(Me), AttributeReaderAlt.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
                    SingletonHolder407.SetValue(Me, ObjectCreator.AddObject(DocumentAccess2.GetObjects(sender), SingletonHolder127.GetValue(Me), AttributeReaderAlt.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
                    SingletonHolder408.SetValue(Me, ObjectCreator.AddObject(DocumentAccess2.GetObjects(sender), SingletonHolder129.GetValue(Me), AttributeReaderAlt.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
                    SingletonHolder409.SetValue(Me, ObjectCreator.AddObject(DocumentAccess2.GetObjects(sender), SingletonHolder131.GetValue(Me), AttributeReaderAlt.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
                End If
                If BottomKinds.GetKind(Me) = NumericConstants.GetDouble(58) Then
                    ' A kind matching the GetDouble(58) value gets the first four of those, 402 to
                    ' 405. The chain below still runs for this kind, so it can also get the
                    ' 406–412 additions.
                    SingletonHolder402.SetValue(Me, ObjectCreator.AddObject(DocumentAccess2.GetObjects(sender), SingletonHolder119.GetValue(Me), AttributeReaderAlt.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
                    SingletonHolder403.SetValue(Me, ObjectCreator.AddObject(DocumentAccess2.GetObjects(sender), SingletonHolder121.GetValue(Me), AttributeReaderAlt.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
                    SingletonHolder404.SetValue(Me, ObjectCreator.AddObject(DocumentAccess2.GetObjects(sender), SingletonHolder117.GetValue(Me), AttributeReaderAlt.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
                    SingletonHolder405.SetValue(Me, ObjectCreator.AddObject(DocumentAccess2.GetObjects(sender), SingletonHolder123.GetValue(Me), AttributeReaderAlt.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
                End If
                If BottomKinds.GetKind(Me) = NumericConstants.GetDouble(21) Then
                    ' A kind matching the GetDouble(21) value gets holders 406 to 409, plus 410
                    ' from holder 151. The 402–405 set is not added for this kind.
                    SingletonHolder406.SetValue(Me, ObjectCreator.AddObject(DocumentAccess2.GetObjects(sender), SingletonHolder125.GetValue(Me), AttributeReaderAlt.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
                    SingletonHolder407.SetValue(Me, ObjectCreator.AddObject(DocumentAccess2.GetObjects(sender), SingletonHolder127.GetValue(Me), AttributeReaderAlt.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
                    SingletonHolder408.SetValue(Me, ObjectCreator.AddObject(DocumentAccess2.GetObjects(sender), SingletonHolder129.GetValue(Me), AttributeReaderAlt.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
                    SingletonHolder409.SetValue(Me, ObjectCreator.AddObject(DocumentAccess2.GetObjects(sender), SingletonHolder131.GetValue(Me), AttributeReaderAlt.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
                    SingletonHolder410.SetValue(Me, ObjectCreator.AddObject(DocumentAccess2.GetObjects(sender), SingletonHolder151.GetValue(Me), AttributeReaderAlt.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
                ElseIf BottomKinds.GetKind(Me) = NumericConstants.GetDouble(1) Or BottomKinds.GetKind(Me) = NumericConstants.GetDouble(58) And If(ObjectFlagChecker.IsSet(Me), 1, 0) = NumericConstants.GetInt(0) Then
                    ' In the first 1-or-58 arm, holder 411's object, taken from holder 160, is
                    ' added first, then the 406–410 set as in the 21 arm.
                    SingletonHolder411.SetValue(Me, ObjectCreator.AddObject(DocumentAccess2.GetObjects(sender), SingletonHolder160.GetValue(Me), AttributeReaderAlt.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
                    SingletonHolder406.SetValue(Me, ObjectCreator.AddObject(DocumentAccess2.GetObjects(sender), SingletonHolder125.GetValue(Me), AttributeReaderAlt.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
                    SingletonHolder407.SetValue(Me, ObjectCreator.AddObject(DocumentAccess2.GetObjects(sender), SingletonHolder127.GetValue(Me), AttributeReaderAlt.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
                    SingletonHolder408.SetValue(Me, ObjectCreator.AddObject(DocumentAccess2.GetObjects(sender), SingletonHolder129.GetValue(Me), AttributeReaderAlt.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
                    SingletonHolder409.SetValue(Me, ObjectCreator.AddObject(DocumentAccess2.GetObjects(sender), SingletonHolder131.GetValue(Me), AttributeReaderAlt.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
                    SingletonHolder410.SetValue(Me, ObjectCreator.AddObject(DocumentAccess2.GetObjects(sender), SingletonHolder151.GetValue(Me), AttributeReaderAlt.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
                ElseIf BottomKinds.GetKind(Me) = NumericConstants.GetDouble(1) Or BottomKinds.GetKind(Me) = NumericConstants.GetDouble(58) And ObjectFlagChecker.IsSet(Me) Then
                    ' This arm is reached only through a GetDouble(58) kind with IsSet True. It
                    ' adds the previous arm's six objects plus holder 412's, taken from holder
                    ' 170.
                    SingletonHolder411.SetValue(Me, ObjectCreator.AddObject(DocumentAccess2.GetObjects(sender), SingletonHolder160.GetValue(Me), AttributeReaderAlt.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
                    SingletonHolder406.SetValue(Me, ObjectCreator.AddObject(DocumentAccess2.GetObjects(sender), SingletonHolder125.GetValue(Me), AttributeReaderAlt.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
                    SingletonHolder407.SetValue(Me, ObjectCreator.AddObject(DocumentAccess2.GetObjects(sender), SingletonHolder127.GetValue(Me), AttributeReaderAlt.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
                    SingletonHolder408.SetValue(Me, ObjectCreator.AddObject(DocumentAccess2.GetObjects(sender), SingletonHolder129.GetValue(Me), AttributeReaderAlt.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
                    SingletonHolder409.SetValue(Me, ObjectCreator.AddObject(DocumentAccess2.GetObjects(sender), SingletonHolder131.GetValue(Me), AttributeReaderAlt.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
                    SingletonHolder410.SetValue(Me, ObjectCreator.AddObject(DocumentAccess2.GetObjects(sender), SingletonHolder151.GetValue(Me), AttributeReaderAlt.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
                    SingletonHolder412.SetValue(Me, ObjectCreator.AddObject(DocumentAccess2.GetObjects(sender), SingletonHolder170.GetValue(Me), AttributeReaderAlt.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
                End If
            End If
            ' Slot 072 here adds through AttributeCreatorAlt. The kind chain picks at most one
            ' arm. The three additions after the chain run for every kind once the slot test
            ' passes.
            If FlagEvaluator.Evaluate(SingletonSlot072.GetValue(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())), NumericConstants.GetInt(2) <> 0, NumericConstants.GetInt(0) <> 0) Then
                ' A kind matching the GetDouble(13) value takes this arm, which adds nothing.
                ' Because the arm is taken, the 21 and 1-or-58 arms are not tested for it.
                If BottomKinds.GetKind(Me) = NumericConstants.GetDouble(13) Then
                ElseIf BottomKinds.GetKind(Me) = NumericConstants.GetDouble(21) Then
                    ' The GetDouble(21) arm adds from holder 153 into holder 413 and uses the
                    ' AttributeReaderShort set. The other arms of this chain use
                    ' AttributeReaderAlt.
                    SingletonHolder413.SetValue(Me, AttributeCreatorAlt.AddObject(DocumentAccess2.GetObjects(sender), SingletonHolder153.GetValue(Me), AttributeReaderShort.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
                ElseIf BottomKinds.GetKind(Me) = NumericConstants.GetDouble(1) Or BottomKinds.GetKind(Me) = NumericConstants.GetDouble(58) And If(ObjectFlagChecker.IsSet(Me), 1, 0) = NumericConstants.GetInt(0) Then
                    ' The two 1-or-58 arms run identical additions, from holders 162 and 164 into
                    ' holders 414 and 415. Whichever arm is taken, the document ends up with the
                    ' same two objects.
                    SingletonHolder414.SetValue(Me, AttributeCreatorAlt.AddObject(DocumentAccess2.GetObjects(sender), SingletonHolder162.GetValue(Me), AttributeReaderAlt.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
                    SingletonHolder415.SetValue(Me, AttributeCreatorAlt.AddObject(DocumentAccess2.GetObjects(sender), SingletonHolder164.GetValue(Me), AttributeReaderAlt.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
                ElseIf BottomKinds.GetKind(Me) = NumericConstants.GetDouble(1) Or BottomKinds.GetKind(Me) = NumericConstants.GetDouble(58) And ObjectFlagChecker.IsSet(Me) Then
                    SingletonHolder414.SetValue(Me, AttributeCreatorAlt.AddObject(DocumentAccess2.GetObjects(sender), SingletonHolder162.GetValue(Me), AttributeReaderAlt.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
                    SingletonHolder415.SetValue(Me, AttributeCreatorAlt.AddObject(DocumentAccess2.GetObjects(sender), SingletonHolder164.GetValue(Me), AttributeReaderAlt.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
                End If
                ' These additions do not depend on the kind: three objects from holders 070, 072
                ' and 074, with results stored in holders 416 to 418.
                SingletonHolder416.SetValue(Me, AttributeCreatorAlt.AddObject(DocumentAccess2.GetObjects(sender), SingletonHolder070.GetValue(Me), AttributeReaderAlt.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
                SingletonHolder417.SetValue(Me, AttributeCreatorAlt.AddObject(DocumentAccess2.GetObjects(sender), SingletonHolder072.GetValue(Me), AttributeReaderAlt.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
                SingletonHolder418.SetValue(Me, AttributeCreatorAlt.AddObject(DocumentAccess2.GetObjects(sender), SingletonHolder074.GetValue(Me), AttributeReaderAlt.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
            End If
        ElseIf KeyMatcher.Matches(ObjectKindResolver.GetCode(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())), StringTable.GetString(79134)) Then
            ' In the third branch (key 79134), slot 213 takes ControlPointReader3's value for this
            ' instance. The fourth branch writes the slot from the same source.
            SingletonSlot213.SetValue(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()), ControlPointReader3.GetValue(Me))
            ' This branch has four base objects with the AttributeReader set. The results for
            ' CurveReader3 and SurfaceReader are kept in holders 419 and 420. The adds from
            ' holders 421 and 422 discard theirs.
            SingletonHolder419.SetValue(Me, ObjectFactory.AddObject(DocumentAccess2.GetObjects(sender), CurveReader3.GetValue(Me), AttributeReader.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
            SingletonHolder420.SetValue(Me, ObjectFactory.AddObject(DocumentAccess2.GetObjects(sender), SurfaceReader.GetValue(Me), AttributeReader.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
            ObjectFactory.AddObject(DocumentAccess2.GetObjects(sender), SingletonHolder421.GetValue(Me), AttributeReader.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())))
            ObjectFactory.AddObject(DocumentAccess2.GetObjects(sender), SingletonHolder422.GetValue(Me), AttributeReader.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())))
            ' The slot-055 test is evaluated twice in a row. This single-line If adds holder 423's
            ' object, from holder 172. The block that follows, under the same test, holds the rest
            ' of this branch's 055 additions. No kind test applies anywhere in this branch.
            If FlagEvaluator.Evaluate(SingletonSlot055.GetValue(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())), NumericConstants.GetInt(2) <> 0, NumericConstants.GetInt(0) <> 0) Then SingletonHolder423.SetValue(Me, AttributeFactory2.AddObject(DocumentAccess2.GetObjects(sender), SingletonHolder172.GetValue(Me), AttributeReaderAlt.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
            If FlagEvaluator.Evaluate(SingletonSlot055.GetValue(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())), NumericConstants.GetInt(2) <> 0, NumericConstants.GetInt(0) <> 0) Then
                ' Two groups, each of two stored additions and three unstored AttributeReaderLong
                ' adds. The stored results go to 424/425 and 429/430, and the unstored adds come
                ' from holders 426–428 and 431–433.
                SingletonHolder424.SetValue(Me, AttributeFactory2.AddObject(DocumentAccess2.GetObjects(sender), SingletonHolder174.GetValue(Me), AttributeReaderAlt.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
                SingletonHolder425.SetValue(Me, AttributeFactory2.AddObject(DocumentAccess2.GetObjects(sender), SingletonHolder176.GetValue(Me), AttributeReaderAlt.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
                ObjectFactory.AddObject(DocumentAccess2.GetObjects(sender), SingletonHolder426.GetValue(Me), AttributeReaderLong.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())))
                ObjectFactory.AddObject(DocumentAccess2.GetObjects(sender), SingletonHolder427.GetValue(Me), AttributeReaderLong.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())))
                ObjectFactory.AddObject(DocumentAccess2.GetObjects(sender), SingletonHolder428.GetValue(Me), AttributeReaderLong.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())))
                SingletonHolder429.SetValue(Me, AttributeFactory2.AddObject(DocumentAccess2.GetObjects(sender), SingletonHolder181.GetValue(Me), AttributeReaderAlt.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
                SingletonHolder430.SetValue(Me, AttributeFactory2.AddObject(DocumentAccess2.GetObjects(sender), SingletonHolder183.GetValue(Me), AttributeReaderAlt.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
                ObjectFactory.AddObject(DocumentAccess2.GetObjects(sender), SingletonHolder431.GetValue(Me), AttributeReaderLong.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())))
                ObjectFactory.AddObject(DocumentAccess2.GetObjects(sender), SingletonHolder432.GetValue(Me), AttributeReaderLong.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())))
                ObjectFactory.AddObject(DocumentAccess2.GetObjects(sender), SingletonHolder433.GetValue(Me), AttributeReaderLong.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())))
            End If
            If FlagEvaluator.Evaluate(SingletonSlot067.GetValue(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())), NumericConstants.GetInt(2) <> 0, NumericConstants.GetInt(0) <> 0) Then
                ' Under slot 067, four ObjectCreator additions from holders 188 to 194 go into
                ' holders 434 to 437.
                SingletonHolder434.SetValue(Me, ObjectCreator.AddObject(DocumentAccess2.GetObjects(sender), SingletonHolder188.GetValue(Me), AttributeReaderAlt.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
                SingletonHolder435.SetValue(Me, ObjectCreator.AddObject(DocumentAccess2.GetObjects(sender), SingletonHolder190.GetValue(Me), AttributeReaderAlt.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
                SingletonHolder436.SetValue(Me, ObjectCreator.AddObject(DocumentAccess2.GetObjects(sender), SingletonHolder192.GetValue(Me), AttributeReaderAlt.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
                SingletonHolder437.SetValue(Me, ObjectCreator.AddObject(DocumentAccess2.GetObjects(sender), SingletonHolder194.GetValue(Me), AttributeReaderAlt.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
            End If
        ElseIf KeyMatcher.Matches(ObjectKindResolver.GetCode(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())), StringTable.GetString(79211)) Then
            ' In the fourth branch (key 79211), slot 213 is written from ControlPointReader3 as in
            ' the third branch. Then one base object from holder 308 is added, with its result
            ' kept in holder 309.
            SingletonSlot213.SetValue(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()), ControlPointReader3.GetValue(Me))
            SingletonHolder309.SetValue(Me, ObjectFactory.AddObject(DocumentAccess2.GetObjects(sender), SingletonHolder308.GetValue(Me), AttributeReader.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
            If FlagEvaluator.Evaluate(SingletonSlot055.GetValue(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())), NumericConstants.GetInt(2) <> 0, NumericConstants.GetInt(0) <> 0) Then
                ' The slot-055 groups here have the same shape: results are stored in 438/439 and
                ' 443/444, and each pair is followed by three AttributeReaderLong adds, from
                ' holders 440–442 and 445–447, whose returns are dropped.
                SingletonHolder438.SetValue(Me, AttributeFactory2.AddObject(DocumentAccess2.GetObjects(sender), SingletonHolder196.GetValue(Me), AttributeReaderAlt.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
                SingletonHolder439.SetValue(Me, AttributeFactory2.AddObject(DocumentAccess2.GetObjects(sender), SingletonHolder198.GetValue(Me), AttributeReaderAlt.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
                ObjectFactory.AddObject(DocumentAccess2.GetObjects(sender), SingletonHolder440.GetValue(Me), AttributeReaderLong.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())))
                ObjectFactory.AddObject(DocumentAccess2.GetObjects(sender), SingletonHolder441.GetValue(Me), AttributeReaderLong.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())))
                ObjectFactory.AddObject(DocumentAccess2.GetObjects(sender), SingletonHolder442.GetValue(Me), AttributeReaderLong.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())))
                SingletonHolder443.SetValue(Me, AttributeFactory2.AddObject(DocumentAccess2.GetObjects(sender), SingletonHolder203.GetValue(Me), AttributeReaderAlt.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
                SingletonHolder444.SetValue(Me, AttributeFactory2.AddObject(DocumentAccess2.GetObjects(sender), SingletonHolder205.GetValue(Me), AttributeReaderAlt.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
                ObjectFactory.AddObject(DocumentAccess2.GetObjects(sender), SingletonHolder445.GetValue(Me), AttributeReaderLong.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())))
                ObjectFactory.AddObject(DocumentAccess2.GetObjects(sender), SingletonHolder446.GetValue(Me), AttributeReaderLong.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())))
                ObjectFactory.AddObject(DocumentAccess2.GetObjects(sender), SingletonHolder447.GetValue(Me), AttributeReaderLong.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())))
            End If
            If FlagEvaluator.Evaluate(SingletonSlot067.GetValue(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())), NumericConstants.GetInt(2) <> 0, NumericConstants.GetInt(0) <> 0) Then
                ' Under slot 067, four ObjectCreator additions from holders 210 to 216 go into
                ' holders 448 to 451.
                SingletonHolder448.SetValue(Me, ObjectCreator.AddObject(DocumentAccess2.GetObjects(sender), SingletonHolder210.GetValue(Me), AttributeReaderAlt.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
                SingletonHolder449.SetValue(Me, ObjectCreator.AddObject(DocumentAccess2.GetObjects(sender), SingletonHolder212.GetValue(Me), AttributeReaderAlt.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
                SingletonHolder450.SetValue(Me, ObjectCreator.AddObject(DocumentAccess2.GetObjects(sender), SingletonHolder214.GetValue(Me), AttributeReaderAlt.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
                SingletonHolder451.SetValue(Me, ObjectCreator.AddObject(DocumentAccess2.GetObjects(sender), SingletonHolder216.GetValue(Me), AttributeReaderAlt.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
            End If
        End If
        ' This runs after whichever branch was taken, including none. ElementReader's setting
        ' value, adapted with two GetInt(0) <> 0 arguments, is combined by ConditionBuilder with a
        ' strict count test on the kind code. DocumentStateChecker.Check then decides whether Run
        ' is called at all. A count equal to the GetInt(2) value gives False for the count test,
        ' because the comparison is strictly greater.
        If DocumentStateChecker.Check(ConditionBuilder.Build(ValueAdapter.Adapt(ElementReader.GetValue(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())), NumericConstants.GetInt(0) <> 0, NumericConstants.GetInt(0) <> 0), CountReader.Count(ObjectKindResolver.GetCode(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))) > NumericConstants.GetInt(2))) Then
            ' ExtendedFlagReader's slot, passed through the same FlagEvaluator call used for the
            ' gates above, decides only the third argument given to Run. The instance and document
            ' are passed the same way on both paths.
            If FlagEvaluator.Evaluate(ExtendedFlagReader.GetValue(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())), NumericConstants.GetInt(2) <> 0, NumericConstants.GetInt(0) <> 0) Then
                ' When the flag test holds, Run receives GetInt(0) <> 0 as its third argument.
                SingletonHolder452.Run(Me, sender, NumericConstants.GetInt(0) <> 0)
            Else
                ' Otherwise Run receives GetInt(2) <> 0, the same expression the method returns.
                SingletonHolder452.Run(Me, sender, NumericConstants.GetInt(2) <> 0)
            End If
        End If
        ' This is the only Return, so every call that finishes yields GetInt(2) <> 0. A caller
        ' cannot tell from the result which branch ran, how many objects were added, or whether
        ' Run was called.
        Return NumericConstants.GetInt(2) <> 0
    End Function

End Class
