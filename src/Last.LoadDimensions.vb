Imports System.Windows.Forms.VisualStyles.VisualStyleElement
Imports Rhino
Imports Rhino.Display
Imports Rhino.DocObjects
Imports Rhino.DocObjects.Tables
Imports Rhino.Geometry
Imports Rhino.Input
Imports Rhino.Input.Custom
Imports Cryptolens.Licensing
Imports System.Windows.Forms
Imports System.Drawing

Imports Rhino.FileIO

Imports Newtonsoft.Json

Imports System.Net.Http
Imports System.Security.Cryptography

Partial Public Class Last



#Region "UPDATE DIMs"

    ''' <summary>
    ''' Reads the measurement annotations of the document into this last in four groups (linear,
    ''' second linear set, angular, radial), each switched on by its own document setting. Each
    ''' group runs in its own Try, so a throw inside a group ends only that group. Values stored
    ''' before the throw stay set, and the later groups still run. The return value is always
    ''' Nothing; results are carried only in the fields set through the setters.
    ''' </summary>
    Friend Function LoadDimensions(rc As Rhino.RhinoDoc) As Object
        Dim rs As DocumentSettings = SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())
        ' The linear group runs when the SingletonSlot055 setting matches the Boolean made from
        ' NumericConstants.GetInt(2) <> 0. FlagEvaluator.AreEqual receives
        ' NumericConstants.GetInt(0) <> 0 as its third argument.
        If FlagEvaluator.AreEqual(SingletonSlot055.GetValue(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())), CObj(NumericConstants.GetInt(2) <> 0), NumericConstants.GetInt(0) <> 0) Then

            ' Any exception from here to the matching Catch is discarded. The rest of this group,
            ' including the ratio and total step, is then skipped, and fields already stored keep
            ' their new values.
            Try
                ' TryCast gives Nothing, rather than throwing, when the object found for the
                ' SelfHolder416 key is not a LinearDimension. The dimension is stored first
                ' because the next line reads it back through DimensionGetter01, so the two lines
                ' cannot swap.
                DimensionSetter01.Invoke(Me, TryCast(DimensionCaster.GetGeometry(DimensionFactory2.Find(DocumentAccess2.GetObjects(rc), SelfHolder416.Invoke(Me))), Rhino.Geometry.LinearDimension))
                ' The value is taken from the stored dimension, not from the lookup result
                ' directly. DimensionGetter01 returns it, ObjectIdResolver.Resolve takes it, and
                ' SingletonSlot057.ToValue produces the number that ValueSetter01 stores. Every
                ' linear and radial read in this method follows this chain.
                ValueSetter01.Invoke(Me, SingletonSlot057.ToValue(ObjectIdResolver.Resolve(DimensionGetter01.Invoke(Me))))
                ' Each lookup passes a fresh DocumentAccess2.GetObjects(rc) result to
                ' DimensionFactory2.Find, with the key from its own SelfHolder member. Nothing is
                ' cached between lookups, so dimension 02 is found independently of dimension 01.
                DimensionSetter02.Invoke(Me, TryCast(DimensionCaster.GetGeometry(DimensionFactory2.Find(DocumentAccess2.GetObjects(rc), SelfHolder417.Invoke(Me))), Rhino.Geometry.LinearDimension))
                ' Value 02 is stored here, one step before the combined value is computed on the
                ' next line.
                ValueSetter02.Invoke(Me, SingletonSlot057.ToValue(ObjectIdResolver.Resolve(DimensionGetter02.Invoke(Me))))
                ' The sum is formed once, at this point, after values 01 and 02 are stored and
                ' before dimensions 03 onward are read. For example, parts of 110 and 135 give
                ' 245.
                CombinedValueSetter.Invoke(Me, PartValueGetter1.Invoke(Me) + PartValueGetter2.Invoke(Me))
                ' Dimensions 03 and 04 are read for every type value once this group is enabled.
                ' Unlike 05 to 07, their values go straight to ValueSetter03 and ValueSetter04.
                DimensionSetter03.Invoke(Me, TryCast(DimensionCaster.GetGeometry(DimensionFactory2.Find(DocumentAccess2.GetObjects(rc), SelfHolder418.Invoke(Me))), Rhino.Geometry.LinearDimension))
                ValueSetter03.Invoke(Me, SingletonSlot057.ToValue(ObjectIdResolver.Resolve(DimensionGetter03.Invoke(Me))))
                DimensionSetter04.Invoke(Me, TryCast(DimensionCaster.GetGeometry(DimensionFactory2.Find(DocumentAccess2.GetObjects(rc), SelfHolder419.Invoke(Me))), Rhino.Geometry.LinearDimension))
                ' A throw while reading dimension 04 leaves 01 to 03, their values and the
                ' combined value already stored, and skips everything from dimension 05 on.
                ValueSetter04.Invoke(Me, SingletonSlot057.ToValue(ObjectIdResolver.Resolve(DimensionGetter04.Invoke(Me))))
                ' Dimension 05 has no ValueSetter of its own. Its value lives only in l0 and
                ' reaches a field only through MeasuredValueSetter1 in the first branch below.
                DimensionSetter05.Invoke(Me, TryCast(DimensionCaster.GetGeometry(DimensionFactory2.Find(DocumentAccess2.GetObjects(rc), SelfHolder420.Invoke(Me))), Rhino.Geometry.LinearDimension))
                ' l0, l1 and l2 stay local until the branch below decides what to keep. Their
                ' dimensions are still stored at once through DimensionSetter05 to 07.
                Dim l0 As Double = SingletonSlot057.ToValue(ObjectIdResolver.Resolve(DimensionGetter05.Invoke(Me)))
                ' Dimensions 06 and 07 are stored whichever branch runs below. Only the use of
                ' their values depends on the branch.
                DimensionSetter06.Invoke(Me, TryCast(DimensionCaster.GetGeometry(DimensionFactory2.Find(DocumentAccess2.GetObjects(rc), SelfHolder421.Invoke(Me))), Rhino.Geometry.LinearDimension))
                ' l1 follows the same rule as l0: it reaches a field only through
                ' MeasuredValueSetter2 in the first branch.
                Dim l1 As Double = SingletonSlot057.ToValue(ObjectIdResolver.Resolve(DimensionGetter06.Invoke(Me)))
                DimensionSetter07.Invoke(Me, TryCast(DimensionCaster.GetGeometry(DimensionFactory2.Find(DocumentAccess2.GetObjects(rc), SelfHolder422.Invoke(Me))), Rhino.Geometry.LinearDimension))
                ' l2 is read before the branch is chosen. A failure while reading dimension 07
                ' therefore skips both branches, even when the first branch would need only l0 and
                ' l1.
                Dim l2 As Double = SingletonSlot057.ToValue(ObjectIdResolver.Resolve(DimensionGetter07.Invoke(Me)))
                ' The first branch runs when either rounded comparison against the reference
                ' values yields a 1/0 flag equal to NumericConstants.GetInt(0). Both sides use the
                ' same rounding precision, NumericConstants.GetInt(2). Or evaluates both
                ' comparisons every time.
                If (If(SingletonHolder464.Round(l0, NumericConstants.GetInt(2)) = SingletonHolder464.Round(ReferenceValueGetter1.Invoke(Me), NumericConstants.GetInt(2)), 1, 0) = NumericConstants.GetInt(0)) Or (If(SingletonHolder464.Round(l1, NumericConstants.GetInt(2)) = SingletonHolder464.Round(ReferenceValueGetter2.Invoke(Me), NumericConstants.GetInt(2)), 1, 0) = NumericConstants.GetInt(0)) Then
                    ' In this branch the measured values come straight from l0 and l1, and the
                    ' ratio and total are rebuilt from the reference values.
                    MeasuredValueSetter1.Invoke(Me, l0)
                    ' Both measured values are set before RatioSetter runs. A throw from the
                    ' Compute call below leaves them set, while the ratio and total keep their
                    ' earlier values.
                    MeasuredValueSetter2.Invoke(Me, l1)
                    ' The ratio is the reference sum divided by SingletonHolder520.Compute of
                    ' VectorSource. For example, 120 + 130 over 250 gives 1.0. With Double
                    ' division a zero divisor yields Infinity or NaN instead of an exception, so
                    ' no Catch sees it.
                    RatioSetter.Invoke(Me, (ReferenceValueGetter1.Invoke(Me) + ReferenceValueGetter2.Invoke(Me)) / SingletonHolder520.Compute(VectorSource.GetValue(Me)))
                    ' The total is the same reference sum used in the numerator above, e.g. 250
                    ' for 120 and 130.
                    TotalSetter.Invoke(Me, ReferenceValueGetter1.Invoke(Me) + ReferenceValueGetter2.Invoke(Me))
                Else
                    ' In this branch l2 is taken as the ratio directly, and l0 and l1 are dropped.
                    RatioSetter.Invoke(Me, l2)
                    ' The total is BaseValueGetter times the same Compute result used as the
                    ' divisor above. For example, 1.02 times 250 gives 255.
                    TotalSetter.Invoke(Me, BaseValueGetter.Invoke(Me) * SingletonHolder520.Compute(VectorSource.GetValue(Me)))
                    ' The measured values here are derived, not read: each factor times the shared
                    ' scale. For example, 0.48 times 500 gives 240.
                    MeasuredValueSetter1.Invoke(Me, FactorGetter1.Invoke(Me) * ScaleGetter.Invoke(Me))
                    ' ScaleGetter is called once per product, so both measured values use the
                    ' scale as it stands here. For example, factors 0.48 and 0.52 with a scale of
                    ' 500 give 240 and 260. In this branch the total is set before the measured
                    ' values, the reverse of the first branch.
                    MeasuredValueSetter2.Invoke(Me, FactorGetter2.Invoke(Me) * ScaleGetter.Invoke(Me))
                End If

                ' Dimension 08 is loaded only when the 1/0 flag of the type check against
                ' NumericConstants.GetDouble(27) equals NumericConstants.GetInt(0). The same test
                ' gates the angular dimensions 36 to 39 below.
                If If(DimensionTypeReader.Read(Me) = NumericConstants.GetDouble(27), 1, 0) = NumericConstants.GetInt(0) Then
                    ' Dimension 08 uses key SelfHolder423. When the type check excludes it,
                    ' dimension 08 and value 08 keep whatever they held before this call.
                    DimensionSetter08.Invoke(Me, TryCast(DimensionCaster.GetGeometry(DimensionFactory2.Find(DocumentAccess2.GetObjects(rc), SelfHolder423.Invoke(Me))), Rhino.Geometry.LinearDimension))
                    ' Value 08 is stored from the dimension first and may be overwritten on the
                    ' next line.
                    ValueSetter08.Invoke(Me, SingletonSlot057.ToValue(ObjectIdResolver.Resolve(DimensionGetter08.Invoke(Me))))
                    ' When ModeGetter matches GetDouble(13), the value just read from dimension 08
                    ' is replaced by GetDouble(16), whatever the measurement was. Dimension 08
                    ' itself stays stored, so only the number changes.
                    If ModeGetter.Invoke(Me) = NumericConstants.GetDouble(13) Then ValueSetter08.Invoke(Me, NumericConstants.GetDouble(16))
                End If


                ' Type values GetDouble(21) and GetDouble(1) load no extra linear dimensions in
                ' this group.
                If DimensionTypeReader.Read(Me) = NumericConstants.GetDouble(21) Then

                ElseIf DimensionTypeReader.Read(Me) = NumericConstants.GetDouble(1) Then

                ElseIf DimensionTypeReader.Read(Me) = NumericConstants.GetDouble(58) Then
                    ' Type values GetDouble(58), GetDouble(5) and GetDouble(53) all load the same
                    ' four dimensions 09 to 12, through the same SelfHolder keys.
                    DimensionSetter09.Invoke(Me, TryCast(DimensionCaster.GetGeometry(DimensionFactory2.Find(DocumentAccess2.GetObjects(rc), SelfHolder424.Invoke(Me))), Rhino.Geometry.LinearDimension))
                    ' In this branch dimensions 09 to 12 come from keys SelfHolder424 to
                    ' SelfHolder427. The GetDouble(5) and GetDouble(53) branches repeat these
                    ' lines exactly, so a change to a key or setter here must be made in all
                    ' three.
                    ValueSetter09.Invoke(Me, SingletonSlot057.ToValue(ObjectIdResolver.Resolve(DimensionGetter09.Invoke(Me))))
                    DimensionSetter10.Invoke(Me, TryCast(DimensionCaster.GetGeometry(DimensionFactory2.Find(DocumentAccess2.GetObjects(rc), SelfHolder425.Invoke(Me))), Rhino.Geometry.LinearDimension))
                    ' Each pair stores its dimension before the value read. A throw in the read
                    ' leaves the dimension set and the value unchanged from before this call.
                    ValueSetter10.Invoke(Me, SingletonSlot057.ToValue(ObjectIdResolver.Resolve(DimensionGetter10.Invoke(Me))))
                    DimensionSetter11.Invoke(Me, TryCast(DimensionCaster.GetGeometry(DimensionFactory2.Find(DocumentAccess2.GetObjects(rc), SelfHolder426.Invoke(Me))), Rhino.Geometry.LinearDimension))
                    ValueSetter11.Invoke(Me, SingletonSlot057.ToValue(ObjectIdResolver.Resolve(DimensionGetter11.Invoke(Me))))
                    DimensionSetter12.Invoke(Me, TryCast(DimensionCaster.GetGeometry(DimensionFactory2.Find(DocumentAccess2.GetObjects(rc), SelfHolder427.Invoke(Me))), Rhino.Geometry.LinearDimension))
                    ' Value 12 is the last read in this branch. A throw in any of the four pairs
                    ' skips the rest of them and also dimensions 13 to 15 below, since all share
                    ' the group's Try.
                    ValueSetter12.Invoke(Me, SingletonSlot057.ToValue(ObjectIdResolver.Resolve(DimensionGetter12.Invoke(Me))))
                ElseIf DimensionTypeReader.Read(Me) = NumericConstants.GetDouble(5) Then
                    ' This branch is a copy of the GetDouble(58) branch. Only the tested type
                    ' value differs.
                    DimensionSetter09.Invoke(Me, TryCast(DimensionCaster.GetGeometry(DimensionFactory2.Find(DocumentAccess2.GetObjects(rc), SelfHolder424.Invoke(Me))), Rhino.Geometry.LinearDimension))
                    ValueSetter09.Invoke(Me, SingletonSlot057.ToValue(ObjectIdResolver.Resolve(DimensionGetter09.Invoke(Me))))
                    DimensionSetter10.Invoke(Me, TryCast(DimensionCaster.GetGeometry(DimensionFactory2.Find(DocumentAccess2.GetObjects(rc), SelfHolder425.Invoke(Me))), Rhino.Geometry.LinearDimension))
                    ValueSetter10.Invoke(Me, SingletonSlot057.ToValue(ObjectIdResolver.Resolve(DimensionGetter10.Invoke(Me))))
                    DimensionSetter11.Invoke(Me, TryCast(DimensionCaster.GetGeometry(DimensionFactory2.Find(DocumentAccess2.GetObjects(rc), SelfHolder426.Invoke(Me))), Rhino.Geometry.LinearDimension))
                    ValueSetter11.Invoke(Me, SingletonSlot057.ToValue(ObjectIdResolver.Resolve(DimensionGetter11.Invoke(Me))))
                    DimensionSetter12.Invoke(Me, TryCast(DimensionCaster.GetGeometry(DimensionFactory2.Find(DocumentAccess2.GetObjects(rc), SelfHolder427.Invoke(Me))), Rhino.Geometry.LinearDimension))
                    ValueSetter12.Invoke(Me, SingletonSlot057.ToValue(ObjectIdResolver.Resolve(DimensionGetter12.Invoke(Me))))
                ElseIf DimensionTypeReader.Read(Me) = NumericConstants.GetDouble(53) Then
                    ' This branch is again the same four reads, for type value GetDouble(53).
                    DimensionSetter09.Invoke(Me, TryCast(DimensionCaster.GetGeometry(DimensionFactory2.Find(DocumentAccess2.GetObjects(rc), SelfHolder424.Invoke(Me))), Rhino.Geometry.LinearDimension))
                    ValueSetter09.Invoke(Me, SingletonSlot057.ToValue(ObjectIdResolver.Resolve(DimensionGetter09.Invoke(Me))))
                    DimensionSetter10.Invoke(Me, TryCast(DimensionCaster.GetGeometry(DimensionFactory2.Find(DocumentAccess2.GetObjects(rc), SelfHolder425.Invoke(Me))), Rhino.Geometry.LinearDimension))
                    ValueSetter10.Invoke(Me, SingletonSlot057.ToValue(ObjectIdResolver.Resolve(DimensionGetter10.Invoke(Me))))
                    DimensionSetter11.Invoke(Me, TryCast(DimensionCaster.GetGeometry(DimensionFactory2.Find(DocumentAccess2.GetObjects(rc), SelfHolder426.Invoke(Me))), Rhino.Geometry.LinearDimension))
                    ValueSetter11.Invoke(Me, SingletonSlot057.ToValue(ObjectIdResolver.Resolve(DimensionGetter11.Invoke(Me))))
                    DimensionSetter12.Invoke(Me, TryCast(DimensionCaster.GetGeometry(DimensionFactory2.Find(DocumentAccess2.GetObjects(rc), SelfHolder427.Invoke(Me))), Rhino.Geometry.LinearDimension))
                    ValueSetter12.Invoke(Me, SingletonSlot057.ToValue(ObjectIdResolver.Resolve(DimensionGetter12.Invoke(Me))))
                End If

                ' Dimensions 13 to 15 depend only on ExtraDimensionsFlag, not on the type value.
                If ExtraDimensionsFlag.Invoke(Me) Then
                    ' Dimensions 13 to 15 use keys SelfHolder428 to SelfHolder430. They run last
                    ' in this group, so any earlier throw in the group leaves them unread even
                    ' when ExtraDimensionsFlag is set.
                    DimensionSetter13.Invoke(Me, TryCast(DimensionCaster.GetGeometry(DimensionFactory2.Find(DocumentAccess2.GetObjects(rc), SelfHolder428.Invoke(Me))), Rhino.Geometry.LinearDimension))
                    ValueSetter13.Invoke(Me, SingletonSlot057.ToValue(ObjectIdResolver.Resolve(DimensionGetter13.Invoke(Me))))
                    DimensionSetter14.Invoke(Me, TryCast(DimensionCaster.GetGeometry(DimensionFactory2.Find(DocumentAccess2.GetObjects(rc), SelfHolder429.Invoke(Me))), Rhino.Geometry.LinearDimension))
                    ValueSetter14.Invoke(Me, SingletonSlot057.ToValue(ObjectIdResolver.Resolve(DimensionGetter14.Invoke(Me))))
                    ' A throw on dimension 15 still leaves 13 and 14 stored, since each pair is
                    ' written before the next begins.
                    DimensionSetter15.Invoke(Me, TryCast(DimensionCaster.GetGeometry(DimensionFactory2.Find(DocumentAccess2.GetObjects(rc), SelfHolder430.Invoke(Me))), Rhino.Geometry.LinearDimension))
                    ValueSetter15.Invoke(Me, SingletonSlot057.ToValue(ObjectIdResolver.Resolve(DimensionGetter15.Invoke(Me))))
                End If

            Catch ex3 As Exception
            End Try

        End If

        ' The second linear group is gated by DocumentStateChecker on the SingletonSlot062
        ' setting, not by the FlagEvaluator comparison used by the other three groups.
        If DocumentStateChecker.IsSet(SingletonSlot062.GetValue(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))) Then

            ' Dimensions 16 to 27 are read for every type value. A failure on any of them skips
            ' all the type-specific reads that follow in this group.
            Try
                ' Values in this block are stored through InstanceHolder0063 to 0173 rather than
                ' ValueSetter. Each still reads its dimension back through the matching
                ' DimensionGetter, so each setter line must come before its read line.
                DimensionSetter16.Invoke(Me, TryCast(DimensionCaster.GetGeometry(DimensionFactory2.Find(DocumentAccess2.GetObjects(rc), SelfHolder431.Invoke(Me))), Rhino.Geometry.LinearDimension))
                ' InstanceHolder0063 takes the value of dimension 16. The setter names step by ten
                ' (0063, 0073, up to 0173) while the dimension numbers step by one, so dimension n
                ' pairs with InstanceHolder whose number is 0063 plus ten times (n minus 16).
                InstanceHolder0063.Invoke(Me, SingletonSlot057.ToValue(ObjectIdResolver.Resolve(DimensionGetter16.Invoke(Me))))
                DimensionSetter17.Invoke(Me, TryCast(DimensionCaster.GetGeometry(DimensionFactory2.Find(DocumentAccess2.GetObjects(rc), SelfHolder432.Invoke(Me))), Rhino.Geometry.LinearDimension))
                InstanceHolder0073.Invoke(Me, SingletonSlot057.ToValue(ObjectIdResolver.Resolve(DimensionGetter17.Invoke(Me))))
                DimensionSetter18.Invoke(Me, TryCast(DimensionCaster.GetGeometry(DimensionFactory2.Find(DocumentAccess2.GetObjects(rc), SelfHolder433.Invoke(Me))), Rhino.Geometry.LinearDimension))
                ' Following that step, dimension 18 pairs with InstanceHolder0083, and its key is
                ' SelfHolder433.
                InstanceHolder0083.Invoke(Me, SingletonSlot057.ToValue(ObjectIdResolver.Resolve(DimensionGetter18.Invoke(Me))))
                DimensionSetter19.Invoke(Me, TryCast(DimensionCaster.GetGeometry(DimensionFactory2.Find(DocumentAccess2.GetObjects(rc), SelfHolder434.Invoke(Me))), Rhino.Geometry.LinearDimension))
                InstanceHolder0093.Invoke(Me, SingletonSlot057.ToValue(ObjectIdResolver.Resolve(DimensionGetter19.Invoke(Me))))
                DimensionSetter20.Invoke(Me, TryCast(DimensionCaster.GetGeometry(DimensionFactory2.Find(DocumentAccess2.GetObjects(rc), SelfHolder435.Invoke(Me))), Rhino.Geometry.LinearDimension))
                InstanceHolder0103.Invoke(Me, SingletonSlot057.ToValue(ObjectIdResolver.Resolve(DimensionGetter20.Invoke(Me))))
                DimensionSetter21.Invoke(Me, TryCast(DimensionCaster.GetGeometry(DimensionFactory2.Find(DocumentAccess2.GetObjects(rc), SelfHolder436.Invoke(Me))), Rhino.Geometry.LinearDimension))
                InstanceHolder0113.Invoke(Me, SingletonSlot057.ToValue(ObjectIdResolver.Resolve(DimensionGetter21.Invoke(Me))))
                DimensionSetter22.Invoke(Me, TryCast(DimensionCaster.GetGeometry(DimensionFactory2.Find(DocumentAccess2.GetObjects(rc), SelfHolder437.Invoke(Me))), Rhino.Geometry.LinearDimension))
                ' Dimension 22 pairs with InstanceHolder0123. Keys for 16 to 27 run from
                ' SelfHolder431 to SelfHolder442 in order.
                InstanceHolder0123.Invoke(Me, SingletonSlot057.ToValue(ObjectIdResolver.Resolve(DimensionGetter22.Invoke(Me))))
                DimensionSetter23.Invoke(Me, TryCast(DimensionCaster.GetGeometry(DimensionFactory2.Find(DocumentAccess2.GetObjects(rc), SelfHolder438.Invoke(Me))), Rhino.Geometry.LinearDimension))
                InstanceHolder0133.Invoke(Me, SingletonSlot057.ToValue(ObjectIdResolver.Resolve(DimensionGetter23.Invoke(Me))))
                DimensionSetter24.Invoke(Me, TryCast(DimensionCaster.GetGeometry(DimensionFactory2.Find(DocumentAccess2.GetObjects(rc), SelfHolder439.Invoke(Me))), Rhino.Geometry.LinearDimension))
                InstanceHolder0143.Invoke(Me, SingletonSlot057.ToValue(ObjectIdResolver.Resolve(DimensionGetter24.Invoke(Me))))
                DimensionSetter25.Invoke(Me, TryCast(DimensionCaster.GetGeometry(DimensionFactory2.Find(DocumentAccess2.GetObjects(rc), SelfHolder440.Invoke(Me))), Rhino.Geometry.LinearDimension))
                InstanceHolder0153.Invoke(Me, SingletonSlot057.ToValue(ObjectIdResolver.Resolve(DimensionGetter25.Invoke(Me))))
                DimensionSetter26.Invoke(Me, TryCast(DimensionCaster.GetGeometry(DimensionFactory2.Find(DocumentAccess2.GetObjects(rc), SelfHolder441.Invoke(Me))), Rhino.Geometry.LinearDimension))
                InstanceHolder0163.Invoke(Me, SingletonSlot057.ToValue(ObjectIdResolver.Resolve(DimensionGetter26.Invoke(Me))))
                DimensionSetter27.Invoke(Me, TryCast(DimensionCaster.GetGeometry(DimensionFactory2.Find(DocumentAccess2.GetObjects(rc), SelfHolder442.Invoke(Me))), Rhino.Geometry.LinearDimension))
                ' Dimension 27 and InstanceHolder0173 close the common block. Only after this line
                ' does the type value decide which of dimensions 28 to 35 are read.
                InstanceHolder0173.Invoke(Me, SingletonSlot057.ToValue(ObjectIdResolver.Resolve(DimensionGetter27.Invoke(Me))))

                ' Every listed type value loads dimensions 28 to 31. Only GetDouble(5) and
                ' GetDouble(53) also load 32 to 35. A type value not listed loads none of them.
                If DimensionTypeReader.Read(Me) = NumericConstants.GetDouble(21) Then
                    ' For type value GetDouble(21) this group reads dimensions 28 to 31, although
                    ' the first linear group reads no extra dimensions for the same type value.
                    DimensionSetter28.Invoke(Me, TryCast(DimensionCaster.GetGeometry(DimensionFactory2.Find(DocumentAccess2.GetObjects(rc), SelfHolder443.Invoke(Me))), Rhino.Geometry.LinearDimension))
                    ValueSetter28.Invoke(Me, SingletonSlot057.ToValue(ObjectIdResolver.Resolve(DimensionGetter28.Invoke(Me))))
                    DimensionSetter29.Invoke(Me, TryCast(DimensionCaster.GetGeometry(DimensionFactory2.Find(DocumentAccess2.GetObjects(rc), SelfHolder444.Invoke(Me))), Rhino.Geometry.LinearDimension))
                    ValueSetter29.Invoke(Me, SingletonSlot057.ToValue(ObjectIdResolver.Resolve(DimensionGetter29.Invoke(Me))))
                    DimensionSetter30.Invoke(Me, TryCast(DimensionCaster.GetGeometry(DimensionFactory2.Find(DocumentAccess2.GetObjects(rc), SelfHolder445.Invoke(Me))), Rhino.Geometry.LinearDimension))
                    ValueSetter30.Invoke(Me, SingletonSlot057.ToValue(ObjectIdResolver.Resolve(DimensionGetter30.Invoke(Me))))
                    DimensionSetter31.Invoke(Me, TryCast(DimensionCaster.GetGeometry(DimensionFactory2.Find(DocumentAccess2.GetObjects(rc), SelfHolder446.Invoke(Me))), Rhino.Geometry.LinearDimension))
                    ValueSetter31.Invoke(Me, SingletonSlot057.ToValue(ObjectIdResolver.Resolve(DimensionGetter31.Invoke(Me))))
                ElseIf DimensionTypeReader.Read(Me) = NumericConstants.GetDouble(1) Then
                    ' This branch repeats the GetDouble(21) lines exactly, with the same keys
                    ' SelfHolder443 to SelfHolder446. Edits to these four reads must be mirrored
                    ' in all five branches that contain them.
                    DimensionSetter28.Invoke(Me, TryCast(DimensionCaster.GetGeometry(DimensionFactory2.Find(DocumentAccess2.GetObjects(rc), SelfHolder443.Invoke(Me))), Rhino.Geometry.LinearDimension))
                    ValueSetter28.Invoke(Me, SingletonSlot057.ToValue(ObjectIdResolver.Resolve(DimensionGetter28.Invoke(Me))))
                    DimensionSetter29.Invoke(Me, TryCast(DimensionCaster.GetGeometry(DimensionFactory2.Find(DocumentAccess2.GetObjects(rc), SelfHolder444.Invoke(Me))), Rhino.Geometry.LinearDimension))
                    ValueSetter29.Invoke(Me, SingletonSlot057.ToValue(ObjectIdResolver.Resolve(DimensionGetter29.Invoke(Me))))
                    DimensionSetter30.Invoke(Me, TryCast(DimensionCaster.GetGeometry(DimensionFactory2.Find(DocumentAccess2.GetObjects(rc), SelfHolder445.Invoke(Me))), Rhino.Geometry.LinearDimension))
                    ValueSetter30.Invoke(Me, SingletonSlot057.ToValue(ObjectIdResolver.Resolve(DimensionGetter30.Invoke(Me))))
                    DimensionSetter31.Invoke(Me, TryCast(DimensionCaster.GetGeometry(DimensionFactory2.Find(DocumentAccess2.GetObjects(rc), SelfHolder446.Invoke(Me))), Rhino.Geometry.LinearDimension))
                    ValueSetter31.Invoke(Me, SingletonSlot057.ToValue(ObjectIdResolver.Resolve(DimensionGetter31.Invoke(Me))))
                ElseIf DimensionTypeReader.Read(Me) = NumericConstants.GetDouble(58) Then
                    ' Type value GetDouble(58) reads only the shared four, like GetDouble(21) and
                    ' GetDouble(1), not 32 to 35.
                    DimensionSetter28.Invoke(Me, TryCast(DimensionCaster.GetGeometry(DimensionFactory2.Find(DocumentAccess2.GetObjects(rc), SelfHolder443.Invoke(Me))), Rhino.Geometry.LinearDimension))
                    ValueSetter28.Invoke(Me, SingletonSlot057.ToValue(ObjectIdResolver.Resolve(DimensionGetter28.Invoke(Me))))
                    DimensionSetter29.Invoke(Me, TryCast(DimensionCaster.GetGeometry(DimensionFactory2.Find(DocumentAccess2.GetObjects(rc), SelfHolder444.Invoke(Me))), Rhino.Geometry.LinearDimension))
                    ValueSetter29.Invoke(Me, SingletonSlot057.ToValue(ObjectIdResolver.Resolve(DimensionGetter29.Invoke(Me))))
                    DimensionSetter30.Invoke(Me, TryCast(DimensionCaster.GetGeometry(DimensionFactory2.Find(DocumentAccess2.GetObjects(rc), SelfHolder445.Invoke(Me))), Rhino.Geometry.LinearDimension))
                    ValueSetter30.Invoke(Me, SingletonSlot057.ToValue(ObjectIdResolver.Resolve(DimensionGetter30.Invoke(Me))))
                    DimensionSetter31.Invoke(Me, TryCast(DimensionCaster.GetGeometry(DimensionFactory2.Find(DocumentAccess2.GetObjects(rc), SelfHolder446.Invoke(Me))), Rhino.Geometry.LinearDimension))
                    ValueSetter31.Invoke(Me, SingletonSlot057.ToValue(ObjectIdResolver.Resolve(DimensionGetter31.Invoke(Me))))
                ElseIf DimensionTypeReader.Read(Me) = NumericConstants.GetDouble(5) Then
                    ' This branch starts with the same four reads as the others and then adds
                    ' dimensions 32 to 35.
                    DimensionSetter28.Invoke(Me, TryCast(DimensionCaster.GetGeometry(DimensionFactory2.Find(DocumentAccess2.GetObjects(rc), SelfHolder443.Invoke(Me))), Rhino.Geometry.LinearDimension))
                    ValueSetter28.Invoke(Me, SingletonSlot057.ToValue(ObjectIdResolver.Resolve(DimensionGetter28.Invoke(Me))))
                    DimensionSetter29.Invoke(Me, TryCast(DimensionCaster.GetGeometry(DimensionFactory2.Find(DocumentAccess2.GetObjects(rc), SelfHolder444.Invoke(Me))), Rhino.Geometry.LinearDimension))
                    ValueSetter29.Invoke(Me, SingletonSlot057.ToValue(ObjectIdResolver.Resolve(DimensionGetter29.Invoke(Me))))
                    DimensionSetter30.Invoke(Me, TryCast(DimensionCaster.GetGeometry(DimensionFactory2.Find(DocumentAccess2.GetObjects(rc), SelfHolder445.Invoke(Me))), Rhino.Geometry.LinearDimension))
                    ValueSetter30.Invoke(Me, SingletonSlot057.ToValue(ObjectIdResolver.Resolve(DimensionGetter30.Invoke(Me))))
                    DimensionSetter31.Invoke(Me, TryCast(DimensionCaster.GetGeometry(DimensionFactory2.Find(DocumentAccess2.GetObjects(rc), SelfHolder446.Invoke(Me))), Rhino.Geometry.LinearDimension))
                    ValueSetter31.Invoke(Me, SingletonSlot057.ToValue(ObjectIdResolver.Resolve(DimensionGetter31.Invoke(Me))))
                    ' Dimensions 32 to 35 are shared by type values GetDouble(5) and GetDouble(53)
                    ' only.
                    DimensionSetter32.Invoke(Me, TryCast(DimensionCaster.GetGeometry(DimensionFactory2.Find(DocumentAccess2.GetObjects(rc), SelfHolder447.Invoke(Me))), Rhino.Geometry.LinearDimension))
                    ' A throw on dimension 32 or later leaves 28 to 31 already stored, since they
                    ' were written first in this branch.
                    ValueSetter32.Invoke(Me, SingletonSlot057.ToValue(ObjectIdResolver.Resolve(DimensionGetter32.Invoke(Me))))
                    DimensionSetter33.Invoke(Me, TryCast(DimensionCaster.GetGeometry(DimensionFactory2.Find(DocumentAccess2.GetObjects(rc), SelfHolder448.Invoke(Me))), Rhino.Geometry.LinearDimension))
                    ValueSetter33.Invoke(Me, SingletonSlot057.ToValue(ObjectIdResolver.Resolve(DimensionGetter33.Invoke(Me))))
                    DimensionSetter34.Invoke(Me, TryCast(DimensionCaster.GetGeometry(DimensionFactory2.Find(DocumentAccess2.GetObjects(rc), SelfHolder449.Invoke(Me))), Rhino.Geometry.LinearDimension))
                    ValueSetter34.Invoke(Me, SingletonSlot057.ToValue(ObjectIdResolver.Resolve(DimensionGetter34.Invoke(Me))))
                    DimensionSetter35.Invoke(Me, TryCast(DimensionCaster.GetGeometry(DimensionFactory2.Find(DocumentAccess2.GetObjects(rc), SelfHolder450.Invoke(Me))), Rhino.Geometry.LinearDimension))
                    ValueSetter35.Invoke(Me, SingletonSlot057.ToValue(ObjectIdResolver.Resolve(DimensionGetter35.Invoke(Me))))
                ElseIf DimensionTypeReader.Read(Me) = NumericConstants.GetDouble(53) Then
                    ' This branch is identical to the GetDouble(5) branch, using keys
                    ' SelfHolder443 to SelfHolder450 in the same order.
                    DimensionSetter28.Invoke(Me, TryCast(DimensionCaster.GetGeometry(DimensionFactory2.Find(DocumentAccess2.GetObjects(rc), SelfHolder443.Invoke(Me))), Rhino.Geometry.LinearDimension))
                    ValueSetter28.Invoke(Me, SingletonSlot057.ToValue(ObjectIdResolver.Resolve(DimensionGetter28.Invoke(Me))))
                    DimensionSetter29.Invoke(Me, TryCast(DimensionCaster.GetGeometry(DimensionFactory2.Find(DocumentAccess2.GetObjects(rc), SelfHolder444.Invoke(Me))), Rhino.Geometry.LinearDimension))
                    ValueSetter29.Invoke(Me, SingletonSlot057.ToValue(ObjectIdResolver.Resolve(DimensionGetter29.Invoke(Me))))
                    DimensionSetter30.Invoke(Me, TryCast(DimensionCaster.GetGeometry(DimensionFactory2.Find(DocumentAccess2.GetObjects(rc), SelfHolder445.Invoke(Me))), Rhino.Geometry.LinearDimension))
                    ValueSetter30.Invoke(Me, SingletonSlot057.ToValue(ObjectIdResolver.Resolve(DimensionGetter30.Invoke(Me))))
                    DimensionSetter31.Invoke(Me, TryCast(DimensionCaster.GetGeometry(DimensionFactory2.Find(DocumentAccess2.GetObjects(rc), SelfHolder446.Invoke(Me))), Rhino.Geometry.LinearDimension))
                    ValueSetter31.Invoke(Me, SingletonSlot057.ToValue(ObjectIdResolver.Resolve(DimensionGetter31.Invoke(Me))))
                    ' Dimensions 32 to 35 come from keys SelfHolder447 to SelfHolder450, the same
                    ' as in the GetDouble(5) branch.
                    DimensionSetter32.Invoke(Me, TryCast(DimensionCaster.GetGeometry(DimensionFactory2.Find(DocumentAccess2.GetObjects(rc), SelfHolder447.Invoke(Me))), Rhino.Geometry.LinearDimension))
                    ValueSetter32.Invoke(Me, SingletonSlot057.ToValue(ObjectIdResolver.Resolve(DimensionGetter32.Invoke(Me))))
                    DimensionSetter33.Invoke(Me, TryCast(DimensionCaster.GetGeometry(DimensionFactory2.Find(DocumentAccess2.GetObjects(rc), SelfHolder448.Invoke(Me))), Rhino.Geometry.LinearDimension))
                    ValueSetter33.Invoke(Me, SingletonSlot057.ToValue(ObjectIdResolver.Resolve(DimensionGetter33.Invoke(Me))))
                    DimensionSetter34.Invoke(Me, TryCast(DimensionCaster.GetGeometry(DimensionFactory2.Find(DocumentAccess2.GetObjects(rc), SelfHolder449.Invoke(Me))), Rhino.Geometry.LinearDimension))
                    ValueSetter34.Invoke(Me, SingletonSlot057.ToValue(ObjectIdResolver.Resolve(DimensionGetter34.Invoke(Me))))
                    DimensionSetter35.Invoke(Me, TryCast(DimensionCaster.GetGeometry(DimensionFactory2.Find(DocumentAccess2.GetObjects(rc), SelfHolder450.Invoke(Me))), Rhino.Geometry.LinearDimension))
                    ValueSetter35.Invoke(Me, SingletonSlot057.ToValue(ObjectIdResolver.Resolve(DimensionGetter35.Invoke(Me))))
                End If

            Catch ex4 As Exception
            End Try

        End If

        ' The angular group uses SingletonSlot069.ToValue, which takes a second argument per
        ' dimension. The TryCast here targets AngularDimension, so a linear annotation under one
        ' of these keys gives Nothing.
        If FlagEvaluator.AreEqual(SingletonSlot067.GetValue(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())), CObj(NumericConstants.GetInt(2) <> 0), NumericConstants.GetInt(0) <> 0) Then

            ' This one Try covers dimensions 36 to 49 together. A throw while reading 37, for
            ' example, leaves 38 to 49 unread for this call, even though 40 to 45 do not depend on
            ' the type check.
            Try
                ' Same type test as for dimension 08: dimensions 36 to 39 are skipped or loaded
                ' together with it.
                If If(DimensionTypeReader.Read(Me) = NumericConstants.GetDouble(27), 1, 0) = NumericConstants.GetInt(0) Then
                    ' Dimensions 36 to 39 use keys SelfHolder451 to SelfHolder454.
                    DimensionSetter36.Invoke(Me, TryCast(DimensionCaster.GetGeometry(DimensionFactory2.Find(DocumentAccess2.GetObjects(rc), SelfHolder451.Invoke(Me))), Rhino.Geometry.AngularDimension))
                    ' Each angular value pairs its dimension with its own AngleOption member as
                    ' the second argument of SingletonSlot069.ToValue. Dimension 36 uses
                    ' AngleOption36, and so on by number.
                    ValueSetter36.Invoke(Me, SingletonSlot069.ToValue(ObjectIdResolver.Resolve(DimensionGetter36.Invoke(Me)), AngleOption36.Invoke(Me)))
                    DimensionSetter37.Invoke(Me, TryCast(DimensionCaster.GetGeometry(DimensionFactory2.Find(DocumentAccess2.GetObjects(rc), SelfHolder452.Invoke(Me))), Rhino.Geometry.AngularDimension))
                    ValueSetter37.Invoke(Me, SingletonSlot069.ToValue(ObjectIdResolver.Resolve(DimensionGetter37.Invoke(Me)), AngleOption37.Invoke(Me)))
                    DimensionSetter38.Invoke(Me, TryCast(DimensionCaster.GetGeometry(DimensionFactory2.Find(DocumentAccess2.GetObjects(rc), SelfHolder453.Invoke(Me))), Rhino.Geometry.AngularDimension))
                    ValueSetter38.Invoke(Me, SingletonSlot069.ToValue(ObjectIdResolver.Resolve(DimensionGetter38.Invoke(Me)), AngleOption38.Invoke(Me)))
                    DimensionSetter39.Invoke(Me, TryCast(DimensionCaster.GetGeometry(DimensionFactory2.Find(DocumentAccess2.GetObjects(rc), SelfHolder454.Invoke(Me))), Rhino.Geometry.AngularDimension))
                    ' Dimension 39 closes the type-gated angles. When the type check excludes
                    ' them, dimensions 36 to 39 and their values keep what they held before this
                    ' call.
                    ValueSetter39.Invoke(Me, SingletonSlot069.ToValue(ObjectIdResolver.Resolve(DimensionGetter39.Invoke(Me)), AngleOption39.Invoke(Me)))
                End If
                ' Dimensions 40 to 45 are read for every type value once this group is enabled.
                DimensionSetter40.Invoke(Me, TryCast(DimensionCaster.GetGeometry(DimensionFactory2.Find(DocumentAccess2.GetObjects(rc), SelfHolder455.Invoke(Me))), Rhino.Geometry.AngularDimension))
                ' SelfHolder455 here is a member invoked on this last. It is distinct from
                ' SingletonHolder455, which is used to fetch the settings.
                ValueSetter40.Invoke(Me, SingletonSlot069.ToValue(ObjectIdResolver.Resolve(DimensionGetter40.Invoke(Me)), AngleOption40.Invoke(Me)))
                ' Dimension 41 is looked up the same way as its neighbours. Only its value read,
                ' on the next line, differs.
                DimensionSetter41.Invoke(Me, TryCast(DimensionCaster.GetGeometry(DimensionFactory2.Find(DocumentAccess2.GetObjects(rc), SelfHolder456.Invoke(Me))), Rhino.Geometry.AngularDimension))
                ' Dimension 41 passes VectorSource instead of an AngleOption. VectorSource also
                ' feeds the Compute call behind the ratio and total.
                ValueSetter41.Invoke(Me, SingletonSlot069.ToValue(ObjectIdResolver.Resolve(DimensionGetter41.Invoke(Me)), VectorSource.GetValue(Me)))
                DimensionSetter42.Invoke(Me, TryCast(DimensionCaster.GetGeometry(DimensionFactory2.Find(DocumentAccess2.GetObjects(rc), SelfHolder457.Invoke(Me))), Rhino.Geometry.AngularDimension))
                ValueSetter42.Invoke(Me, SingletonSlot069.ToValue(ObjectIdResolver.Resolve(DimensionGetter42.Invoke(Me)), AngleOption42.Invoke(Me)))
                DimensionSetter43.Invoke(Me, TryCast(DimensionCaster.GetGeometry(DimensionFactory2.Find(DocumentAccess2.GetObjects(rc), SelfHolder458.Invoke(Me))), Rhino.Geometry.AngularDimension))
                ValueSetter43.Invoke(Me, SingletonSlot069.ToValue(ObjectIdResolver.Resolve(DimensionGetter43.Invoke(Me)), AngleOption43.Invoke(Me)))
                DimensionSetter44.Invoke(Me, TryCast(DimensionCaster.GetGeometry(DimensionFactory2.Find(DocumentAccess2.GetObjects(rc), SelfHolder459.Invoke(Me))), Rhino.Geometry.AngularDimension))
                ValueSetter44.Invoke(Me, SingletonSlot069.ToValue(ObjectIdResolver.Resolve(DimensionGetter44.Invoke(Me)), AngleOption44.Invoke(Me)))
                DimensionSetter45.Invoke(Me, TryCast(DimensionCaster.GetGeometry(DimensionFactory2.Find(DocumentAccess2.GetObjects(rc), SelfHolder460.Invoke(Me))), Rhino.Geometry.AngularDimension))
                ' Dimension 45 ends the common angular block. If any of 40 to 45 throws, the
                ' type-specific angles below are skipped as well.
                ValueSetter45.Invoke(Me, SingletonSlot069.ToValue(ObjectIdResolver.Resolve(DimensionGetter45.Invoke(Me)), AngleOption45.Invoke(Me)))

                ' Type value GetDouble(21) loads no extra angles. GetDouble(1) loads 46 and 47.
                ' GetDouble(58), GetDouble(5) and GetDouble(53) load 48 and 49.
                If DimensionTypeReader.Read(Me) = NumericConstants.GetDouble(21) Then

                ElseIf DimensionTypeReader.Read(Me) = NumericConstants.GetDouble(1) Then
                    ' Type value GetDouble(1) reads angles 46 and 47 from keys SelfHolder461 and
                    ' SelfHolder462. In the linear groups the same type value reads 28 to 31 but
                    ' none of 09 to 12.
                    DimensionSetter46.Invoke(Me, TryCast(DimensionCaster.GetGeometry(DimensionFactory2.Find(DocumentAccess2.GetObjects(rc), SelfHolder461.Invoke(Me))), Rhino.Geometry.AngularDimension))
                    ValueSetter46.Invoke(Me, SingletonSlot069.ToValue(ObjectIdResolver.Resolve(DimensionGetter46.Invoke(Me)), AngleOption46.Invoke(Me)))
                    DimensionSetter47.Invoke(Me, TryCast(DimensionCaster.GetGeometry(DimensionFactory2.Find(DocumentAccess2.GetObjects(rc), SelfHolder462.Invoke(Me))), Rhino.Geometry.AngularDimension))
                    ValueSetter47.Invoke(Me, SingletonSlot069.ToValue(ObjectIdResolver.Resolve(DimensionGetter47.Invoke(Me)), AngleOption47.Invoke(Me)))
                ElseIf DimensionTypeReader.Read(Me) = NumericConstants.GetDouble(58) Then
                    ' Dimension 48 comes from key SelfHolder463 and is paired with AngleOption48.
                    DimensionSetter48.Invoke(Me, TryCast(DimensionCaster.GetGeometry(DimensionFactory2.Find(DocumentAccess2.GetObjects(rc), SelfHolder463.Invoke(Me))), Rhino.Geometry.AngularDimension))
                    ValueSetter48.Invoke(Me, SingletonSlot069.ToValue(ObjectIdResolver.Resolve(DimensionGetter48.Invoke(Me)), AngleOption48.Invoke(Me)))
                    ' SelfHolder464 here is a key member on this last. It is unrelated to
                    ' SingletonHolder464.Round, which is used for the rounding in the first linear
                    ' group.
                    DimensionSetter49.Invoke(Me, TryCast(DimensionCaster.GetGeometry(DimensionFactory2.Find(DocumentAccess2.GetObjects(rc), SelfHolder464.Invoke(Me))), Rhino.Geometry.AngularDimension))
                    ValueSetter49.Invoke(Me, SingletonSlot069.ToValue(ObjectIdResolver.Resolve(DimensionGetter49.Invoke(Me)), AngleOption49.Invoke(Me)))
                ElseIf DimensionTypeReader.Read(Me) = NumericConstants.GetDouble(5) Then
                    ' GetDouble(5) repeats the GetDouble(58) angle reads with the same keys and
                    ' options.
                    DimensionSetter48.Invoke(Me, TryCast(DimensionCaster.GetGeometry(DimensionFactory2.Find(DocumentAccess2.GetObjects(rc), SelfHolder463.Invoke(Me))), Rhino.Geometry.AngularDimension))
                    ValueSetter48.Invoke(Me, SingletonSlot069.ToValue(ObjectIdResolver.Resolve(DimensionGetter48.Invoke(Me)), AngleOption48.Invoke(Me)))
                    DimensionSetter49.Invoke(Me, TryCast(DimensionCaster.GetGeometry(DimensionFactory2.Find(DocumentAccess2.GetObjects(rc), SelfHolder464.Invoke(Me))), Rhino.Geometry.AngularDimension))
                    ValueSetter49.Invoke(Me, SingletonSlot069.ToValue(ObjectIdResolver.Resolve(DimensionGetter49.Invoke(Me)), AngleOption49.Invoke(Me)))
                ElseIf DimensionTypeReader.Read(Me) = NumericConstants.GetDouble(53) Then
                    ' GetDouble(53) repeats them once more, so the three branches must be edited
                    ' together.
                    DimensionSetter48.Invoke(Me, TryCast(DimensionCaster.GetGeometry(DimensionFactory2.Find(DocumentAccess2.GetObjects(rc), SelfHolder463.Invoke(Me))), Rhino.Geometry.AngularDimension))
                    ValueSetter48.Invoke(Me, SingletonSlot069.ToValue(ObjectIdResolver.Resolve(DimensionGetter48.Invoke(Me)), AngleOption48.Invoke(Me)))
                    DimensionSetter49.Invoke(Me, TryCast(DimensionCaster.GetGeometry(DimensionFactory2.Find(DocumentAccess2.GetObjects(rc), SelfHolder464.Invoke(Me))), Rhino.Geometry.AngularDimension))
                    ValueSetter49.Invoke(Me, SingletonSlot069.ToValue(ObjectIdResolver.Resolve(DimensionGetter49.Invoke(Me)), AngleOption49.Invoke(Me)))
                End If

            Catch ex5 As Exception
            End Try

        End If

        ' The radial group reads through SingletonSlot057.ToValue with a RadialDimension cast.
        If FlagEvaluator.AreEqual(SingletonSlot071.GetValue(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())), CObj(NumericConstants.GetInt(2) <> 0), NumericConstants.GetInt(0) <> 0) Then

            ' The outer Try catches throws from the type-specific reads below. The inner Trys
            ' around dimensions 50 and 51 handle their own throws, so those never reach it.
            Try
                ' Dimensions 50 and 51 each have their own Try, so a failure on one does not stop
                ' the other or the type-specific reads below.
                Try
                    ' If the setter succeeds and the read on the next line throws, dimension 50
                    ' stays stored while value 50 keeps its earlier content.
                    DimensionSetter50.Invoke(Me, TryCast(DimensionCaster.GetGeometry(DimensionFactory2.Find(DocumentAccess2.GetObjects(rc), SelfHolder465.Invoke(Me))), Rhino.Geometry.RadialDimension))
                    ValueSetter50.Invoke(Me, SingletonSlot057.ToValue(ObjectIdResolver.Resolve(DimensionGetter50.Invoke(Me))))
                Catch ex6 As Exception
                End Try
                ' The Try for dimension 51 runs whether or not dimension 50 failed.
                Try
                    DimensionSetter51.Invoke(Me, TryCast(DimensionCaster.GetGeometry(DimensionFactory2.Find(DocumentAccess2.GetObjects(rc), SelfHolder466.Invoke(Me))), Rhino.Geometry.RadialDimension))
                    ValueSetter51.Invoke(Me, SingletonSlot057.ToValue(ObjectIdResolver.Resolve(DimensionGetter51.Invoke(Me))))
                Catch ex7 As Exception
                End Try

                ' Only type values GetDouble(1), which loads 52, and GetDouble(58), which loads 53
                ' and 54, read extra radial dimensions. These reads share the outer Try, so a
                ' throw on 53 skips 54.
                If DimensionTypeReader.Read(Me) = NumericConstants.GetDouble(21) Then

                ElseIf DimensionTypeReader.Read(Me) = NumericConstants.GetDouble(1) Then
                    ' Only type value GetDouble(1) reads dimension 52, from key SelfHolder467. It
                    ' is guarded by the outer Try alone.
                    DimensionSetter52.Invoke(Me, TryCast(DimensionCaster.GetGeometry(DimensionFactory2.Find(DocumentAccess2.GetObjects(rc), SelfHolder467.Invoke(Me))), Rhino.Geometry.RadialDimension))
                    ValueSetter52.Invoke(Me, SingletonSlot057.ToValue(ObjectIdResolver.Resolve(DimensionGetter52.Invoke(Me))))
                ElseIf DimensionTypeReader.Read(Me) = NumericConstants.GetDouble(58) Then
                    ' GetDouble(58) reads dimension 53 and then 54, from keys SelfHolder468 and
                    ' SelfHolder469. GetDouble(5) and GetDouble(53) read no extra radial
                    ' dimension, whereas in the angular group they load the same angles as
                    ' GetDouble(58).
                    DimensionSetter53.Invoke(Me, TryCast(DimensionCaster.GetGeometry(DimensionFactory2.Find(DocumentAccess2.GetObjects(rc), SelfHolder468.Invoke(Me))), Rhino.Geometry.RadialDimension))
                    ValueSetter53.Invoke(Me, SingletonSlot057.ToValue(ObjectIdResolver.Resolve(DimensionGetter53.Invoke(Me))))
                    DimensionSetter54.Invoke(Me, TryCast(DimensionCaster.GetGeometry(DimensionFactory2.Find(DocumentAccess2.GetObjects(rc), SelfHolder469.Invoke(Me))), Rhino.Geometry.RadialDimension))
                    ValueSetter54.Invoke(Me, SingletonSlot057.ToValue(ObjectIdResolver.Resolve(DimensionGetter54.Invoke(Me))))
                ElseIf DimensionTypeReader.Read(Me) = NumericConstants.GetDouble(5) Then

                ElseIf DimensionTypeReader.Read(Me) = NumericConstants.GetDouble(53) Then

                End If

            Catch ex8 As Exception
            End Try

        End If


        ' These two values are set on every call, after all groups, even when every group is
        ' disabled or has thrown. They sit outside any Try, so an exception here reaches the
        ' caller.
        FinalValueSetter1.Invoke(Me, NumericConstants.GetDouble(27))
        ' Both final values get the same constant, GetDouble(27). This is also the value the type
        ' checks compare against for dimensions 08 and 36 to 39.
        FinalValueSetter2.Invoke(Me, NumericConstants.GetDouble(27))

        ' Because every group discards its exceptions, the return value gives no sign of which
        ' reads succeeded. Callers must look at the stored dimensions and values instead.
        Return Nothing
    End Function

#End Region

End Class
