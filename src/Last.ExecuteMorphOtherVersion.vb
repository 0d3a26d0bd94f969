' Adds geometry held by a Last instance, plus some held by a shared object, to a Rhino document
' through two parallel routines. Each routine first adds one main geometry and stores the Add
' result on the instance. It returns at once when mainOnly is True. Otherwise it adds up to two
' converted shared geometries, calls SingletonSlot213.Apply, and adds further groups only when
' flags read from the settings pass FlagEvaluator.Matches. Every settings and shared value is
' re-read through SingletonHolder455.GetInstance() at each use, and each Add result is written
' into its own slot on the instance or on the shared object.
Imports Rhino

Partial Public Class Last

    ''' <summary>
    ''' Steps run in a fixed order: main item, shared items, Apply, detail group, then outline item.
    ''' For example, with mainOnly False, the detail flag failing and the outline flag passing, the
    ''' method adds the main item and any non-empty shared items, calls Apply, skips the whole
    ''' detail group, and adds the outline item.
    ''' </summary>
    Friend Sub ExecuteMorph(ByVal doc As RhinoDoc, ByVal mainOnly As Boolean)
        Dim settings As DocumentSettings = SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())
        ' The main geometry comes from Holder445 with AttributeFactory attributes. Because it is
        ' added before the mainOnly check, MorphIdSlot01 is set on every call, mainOnly ones
        ' included.
        MorphIdSlot01.Store(Me, ObjectFactory.Add(DocumentAccess2.GetObjects(doc), Holder445.GetGeometry(Me), AttributeFactory.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
        Dim onlyMain As Boolean = mainOnly
        ' Returning here skips everything below, including the Apply call, so a mainOnly call
        ' writes no slot except MorphIdSlot01.
        If onlyMain Then Return

        ' The shared geometry is fetched twice, once for the Nothing test and once for conversion.
        ' An empty slot skips the addition and leaves SharedIdSlot01 as it was. The result is
        ' stored on the shared object, not on Me.
        If SharedGeometrySlot01.Fetch(SingletonHolder456.GetShared(SingletonHolder455.GetInstance())) IsNot Nothing Then
            SharedIdSlot01.Store(SingletonHolder456.GetShared(SingletonHolder455.GetInstance()), ObjectFactory.Add(DocumentAccess2.GetObjects(doc), CurveConverter4.Convert(SharedGeometrySlot01.Fetch(SingletonHolder456.GetShared(SingletonHolder455.GetInstance()))), AttributeSource3.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
        End If
        ' The second shared geometry needs two things: the BrepSelector setting must pass Matches,
        ' and its own slot must be non-Nothing. It uses ObjectAttributesFactory attributes rather
        ' than AttributeSource3.
        If FlagEvaluator.Matches(BrepSelector.GetValue(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())), NumericConstants.GetInt(2) <> 0, NumericConstants.GetInt(0) <> 0) Then
            If SharedGeometrySlot02.Fetch(SingletonHolder456.GetShared(SingletonHolder455.GetInstance())) IsNot Nothing Then
                SharedIdSlot02.Store(SingletonHolder456.GetShared(SingletonHolder455.GetInstance()), ObjectFactory.Add(DocumentAccess2.GetObjects(doc), CurveConverter4.Convert(SharedGeometrySlot02.Fetch(SingletonHolder456.GetShared(SingletonHolder455.GetInstance()))), ObjectAttributesFactory.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
            End If
        End If

        ' Apply receives the settings and this instance's MorphGeometrySlot01 value. It runs on
        ' every call that gets past the mainOnly check, whatever the flags tested after it.
        SingletonSlot213.Apply(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()), MorphGeometrySlot01.Fetch(Me))
        ' The detail group is gated by the SingletonSlot062 setting, using the same Matches test
        ' with the same two constant arguments as the BrepSelector check.
        Dim showDetails As Boolean = FlagEvaluator.Matches(SingletonSlot062.GetValue(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())), NumericConstants.GetInt(2) <> 0, NumericConstants.GetInt(0) <> 0)
        If showDetails Then
            ' Within the group, SelfHolder values go through AttributeFactory2.Add with
            ' AttributeSource1 attributes. MorphGeometrySlot values go through ObjectFactory.Add
            ' with AttributeSource2 attributes. Each result lands in its own MorphIdSlot.
            MorphIdSlot02.Store(Me, AttributeFactory2.Add(DocumentAccess2.GetObjects(doc), SelfHolder095.GetValue(Me), AttributeSource1.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
            MorphIdSlot03.Store(Me, AttributeFactory2.Add(DocumentAccess2.GetObjects(doc), SelfHolder097.GetValue(Me), AttributeSource1.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
            MorphIdSlot04.Store(Me, ObjectFactory.Add(DocumentAccess2.GetObjects(doc), MorphGeometrySlot02.Fetch(Me), AttributeSource2.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
            MorphIdSlot05.Store(Me, ObjectFactory.Add(DocumentAccess2.GetObjects(doc), MorphGeometrySlot03.Fetch(Me), AttributeSource2.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
            MorphIdSlot06.Store(Me, ObjectFactory.Add(DocumentAccess2.GetObjects(doc), MorphGeometrySlot04.Fetch(Me), AttributeSource2.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
            MorphIdSlot07.Store(Me, AttributeFactory2.Add(DocumentAccess2.GetObjects(doc), SelfHolder079.GetValue(Me), AttributeSource1.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
            MorphIdSlot08.Store(Me, AttributeFactory2.Add(DocumentAccess2.GetObjects(doc), SelfHolder081.GetValue(Me), AttributeSource1.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
            ' MorphGeometrySlot02 to 04 are added a second time here with the same attributes as
            ' above. The document therefore gets two entries per geometry, and MorphIdSlot04 to 06
            ' and MorphIdSlot09 to 11 each hold one of them.
            MorphIdSlot09.Store(Me, ObjectFactory.Add(DocumentAccess2.GetObjects(doc), MorphGeometrySlot02.Fetch(Me), AttributeSource2.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
            MorphIdSlot10.Store(Me, ObjectFactory.Add(DocumentAccess2.GetObjects(doc), MorphGeometrySlot03.Fetch(Me), AttributeSource2.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
            MorphIdSlot11.Store(Me, ObjectFactory.Add(DocumentAccess2.GetObjects(doc), MorphGeometrySlot04.Fetch(Me), AttributeSource2.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
            ' MorphGeometrySlot05 is added only once in this group.
            MorphIdSlot12.Store(Me, ObjectFactory.Add(DocumentAccess2.GetObjects(doc), MorphGeometrySlot05.Fetch(Me), AttributeSource2.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
            MorphIdSlot13.Store(Me, AttributeFactory2.Add(DocumentAccess2.GetObjects(doc), SelfHolder087.GetValue(Me), AttributeSource1.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
            MorphIdSlot14.Store(Me, AttributeFactory2.Add(DocumentAccess2.GetObjects(doc), SelfHolder089.GetValue(Me), AttributeSource1.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
            MorphIdSlot15.Store(Me, ObjectFactory.Add(DocumentAccess2.GetObjects(doc), MorphGeometrySlot06.Fetch(Me), AttributeSource2.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
            MorphIdSlot16.Store(Me, ObjectFactory.Add(DocumentAccess2.GetObjects(doc), MorphGeometrySlot07.Fetch(Me), AttributeSource2.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
            MorphIdSlot17.Store(Me, ObjectFactory.Add(DocumentAccess2.GetObjects(doc), MorphGeometrySlot08.Fetch(Me), AttributeSource2.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
            MorphIdSlot18.Store(Me, ObjectFactory.Add(DocumentAccess2.GetObjects(doc), MorphGeometrySlot09.Fetch(Me), AttributeSource2.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
            MorphIdSlot19.Store(Me, AttributeFactory2.Add(DocumentAccess2.GetObjects(doc), SelfHolder099.GetValue(Me), AttributeSource1.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
            MorphIdSlot20.Store(Me, AttributeFactory2.Add(DocumentAccess2.GetObjects(doc), SelfHolder101.GetValue(Me), AttributeSource1.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
            ' MorphGeometrySlot06 to 08 are likewise added a second time. The first of these
            ' results goes to MorphIdSlot24, and MorphIdSlot21 and 22 take the next two.
            MorphIdSlot24.Store(Me, ObjectFactory.Add(DocumentAccess2.GetObjects(doc), MorphGeometrySlot06.Fetch(Me), AttributeSource2.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
            MorphIdSlot21.Store(Me, ObjectFactory.Add(DocumentAccess2.GetObjects(doc), MorphGeometrySlot07.Fetch(Me), AttributeSource2.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
            MorphIdSlot22.Store(Me, ObjectFactory.Add(DocumentAccess2.GetObjects(doc), MorphGeometrySlot08.Fetch(Me), AttributeSource2.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
        End If

        ' The outline flag is tested independently of the detail flag, so the outline item can be
        ' added even when the detail group was skipped.
        Dim showOutline As Boolean = FlagEvaluator.Matches(SingletonSlot072.GetValue(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())), NumericConstants.GetInt(2) <> 0, NumericConstants.GetInt(0) <> 0)
        If Not showOutline Then
            Return
        End If
        ' Only this step uses AttributeCreatorAlt.Add, with the same AttributeSource1 attributes
        ' as the SelfHolder additions.
        MorphIdSlot23.Store(Me, AttributeCreatorAlt.Add(DocumentAccess2.GetObjects(doc), SelfHolder103.GetValue(Me), AttributeSource1.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
    End Sub

    ''' <summary>
    ''' Follows the same sequence as ExecuteMorph but on differently named slots. Holder309 supplies
    ''' the main geometry, SharedGeometrySlot03 and 04 feed SharedIdSlot03 and 04, and AltMorph
    ''' slots are used on the instance. It also has an extra guide step before the detail group.
    ''' </summary>
    Friend Sub ExecuteMorphAlternate(ByVal doc As RhinoDoc, ByVal mainOnly As Boolean)
        Dim settings As DocumentSettings = SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())
        ' As in ExecuteMorph, this addition precedes the mainOnly check, so AltMorphIdSlot01 is
        ' set on every call.
        AltMorphIdSlot01.Store(Me, ObjectFactory.Add(DocumentAccess2.GetObjects(doc), Holder309.GetGeometry(Me), AttributeFactory.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
        Dim onlyMain As Boolean = mainOnly
        If onlyMain Then Return

        ' An empty SharedGeometrySlot03 skips the addition. Otherwise the converted result is
        ' stored in SharedIdSlot03 on the shared object.
        If SharedGeometrySlot03.Fetch(SingletonHolder456.GetShared(SingletonHolder455.GetInstance())) IsNot Nothing Then
            SharedIdSlot03.Store(SingletonHolder456.GetShared(SingletonHolder455.GetInstance()), ObjectFactory.Add(DocumentAccess2.GetObjects(doc), CurveConverter4.Convert(SharedGeometrySlot03.Fetch(SingletonHolder456.GetShared(SingletonHolder455.GetInstance()))), AttributeSource3.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
        End If
        ' Same BrepSelector gate as ExecuteMorph. The fourth shared slot is added only when the
        ' gate passes and the slot is non-Nothing.
        If FlagEvaluator.Matches(BrepSelector.GetValue(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())), NumericConstants.GetInt(2) <> 0, NumericConstants.GetInt(0) <> 0) Then
            If SharedGeometrySlot04.Fetch(SingletonHolder456.GetShared(SingletonHolder455.GetInstance())) IsNot Nothing Then
                SharedIdSlot04.Store(SingletonHolder456.GetShared(SingletonHolder455.GetInstance()), ObjectFactory.Add(DocumentAccess2.GetObjects(doc), CurveConverter4.Convert(SharedGeometrySlot04.Fetch(SingletonHolder456.GetShared(SingletonHolder455.GetInstance()))), ObjectAttributesFactory.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
            End If
        End If

        ' Here Apply gets this instance's SelfHolder354 value instead of MorphGeometrySlot01.
        SingletonSlot213.Apply(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()), SelfHolder354.GetValue(Me))
        ' The guide pair is gated by SingletonSlot055, tested independently of the
        ' SingletonSlot062 group that follows, so either, both or neither may run.
        Dim showGuides As Boolean = FlagEvaluator.Matches(SingletonSlot055.GetValue(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())), NumericConstants.GetInt(2) <> 0, NumericConstants.GetInt(0) <> 0)
        If showGuides Then
            ' Both guide values go through AttributeFactory2.Add with AttributeSource1 attributes,
            ' matching the SelfHolder additions in the detail group.
            AltMorphIdSlot02.Store(Me, AttributeFactory2.Add(DocumentAccess2.GetObjects(doc), SelfHolder105.GetValue(Me), AttributeSource1.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
            AltMorphIdSlot03.Store(Me, AttributeFactory2.Add(DocumentAccess2.GetObjects(doc), SelfHolder107.GetValue(Me), AttributeSource1.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
        End If

        ' This group adds each AltMorphGeometrySlot value once, 01 to 10 in order, interleaved
        ' with SelfHolder values added through AttributeFactory2.
        If FlagEvaluator.Matches(SingletonSlot062.GetValue(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())), NumericConstants.GetInt(2) <> 0, NumericConstants.GetInt(0) <> 0) Then
            AltMorphIdSlot04.Store(Me, AttributeFactory2.Add(DocumentAccess2.GetObjects(doc), SelfHolder109.GetValue(Me), AttributeSource1.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
            AltMorphIdSlot05.Store(Me, AttributeFactory2.Add(DocumentAccess2.GetObjects(doc), SelfHolder111.GetValue(Me), AttributeSource1.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
            AltMorphIdSlot06.Store(Me, ObjectFactory.Add(DocumentAccess2.GetObjects(doc), AltMorphGeometrySlot01.Fetch(Me), AttributeSource2.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
            AltMorphIdSlot07.Store(Me, ObjectFactory.Add(DocumentAccess2.GetObjects(doc), AltMorphGeometrySlot02.Fetch(Me), AttributeSource2.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
            AltMorphIdSlot08.Store(Me, ObjectFactory.Add(DocumentAccess2.GetObjects(doc), AltMorphGeometrySlot03.Fetch(Me), AttributeSource2.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
            AltMorphIdSlot09.Store(Me, AttributeFactory2.Add(DocumentAccess2.GetObjects(doc), SelfHolder116.GetValue(Me), AttributeSource1.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
            AltMorphIdSlot10.Store(Me, AttributeFactory2.Add(DocumentAccess2.GetObjects(doc), SelfHolder118.GetValue(Me), AttributeSource1.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
            AltMorphIdSlot11.Store(Me, ObjectFactory.Add(DocumentAccess2.GetObjects(doc), AltMorphGeometrySlot04.Fetch(Me), AttributeSource2.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
            AltMorphIdSlot12.Store(Me, ObjectFactory.Add(DocumentAccess2.GetObjects(doc), AltMorphGeometrySlot05.Fetch(Me), AttributeSource2.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
            AltMorphIdSlot13.Store(Me, ObjectFactory.Add(DocumentAccess2.GetObjects(doc), AltMorphGeometrySlot06.Fetch(Me), AttributeSource2.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
            AltMorphIdSlot14.Store(Me, AttributeFactory2.Add(DocumentAccess2.GetObjects(doc), SelfHolder123.GetValue(Me), AttributeSource1.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
            AltMorphIdSlot15.Store(Me, ObjectFactory.Add(DocumentAccess2.GetObjects(doc), AltMorphGeometrySlot07.Fetch(Me), AttributeSource2.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
            AltMorphIdSlot16.Store(Me, ObjectFactory.Add(DocumentAccess2.GetObjects(doc), AltMorphGeometrySlot08.Fetch(Me), AttributeSource2.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
            AltMorphIdSlot17.Store(Me, AttributeFactory2.Add(DocumentAccess2.GetObjects(doc), SelfHolder127.GetValue(Me), AttributeSource1.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
            AltMorphIdSlot18.Store(Me, ObjectFactory.Add(DocumentAccess2.GetObjects(doc), AltMorphGeometrySlot09.Fetch(Me), AttributeSource2.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
            AltMorphIdSlot19.Store(Me, ObjectFactory.Add(DocumentAccess2.GetObjects(doc), AltMorphGeometrySlot10.Fetch(Me), AttributeSource2.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
        End If

        ' Same SingletonSlot072 test as in ExecuteMorph. When it fails, the method ends without
        ' writing AltMorphIdSlot20.
        Dim showOutline As Boolean = FlagEvaluator.Matches(SingletonSlot072.GetValue(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())), NumericConstants.GetInt(2) <> 0, NumericConstants.GetInt(0) <> 0)
        If Not showOutline Then
            Return
        End If
        ' The outline item comes from SelfHolder131 and is added through AttributeCreatorAlt.Add.
        AltMorphIdSlot20.Store(Me, AttributeCreatorAlt.Add(DocumentAccess2.GetObjects(doc), SelfHolder131.GetValue(Me), AttributeSource1.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
    End Sub

End Class
