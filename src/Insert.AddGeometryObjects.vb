' Adds an insert's curves and other objects to a Rhino document, in three methods that follow one
' outline but draw on different geometry and hand results to different slots. Each method fetches
' the plug-in's document settings and passes them a plane before any object is added. Objects are
' then added in a fixed order: base curves, an optional object held by the active insert, objects
' gated by BrepSelector.abcm, and up to four groups, each gated by its own settings switch. The
' result of every add goes to a SingletonSlot call, together with this instance or the plug-in's
' active insert, which is looked up again at each use.
Imports Rhino

Partial Class Insert


    ''' <summary>
    ''' The plane comes from gan.agxg(Me). Two curves are added whatever the settings say, and the
    ''' rest depends on the active insert and the settings switches.
    ''' </summary>
    Friend Sub AddGeometryObjects(ByVal doc As RhinoDoc, ByVal flag As Boolean)
        Dim docSettings As DocumentSettings = SingletonHolder476.GetDocumentSettings(SingletonHolder455.GetPlugIn())

        ' SingletonSlot213.aihw receives the settings and the plane before the first add. All
        ' three methods keep this order and differ only in where the plane comes from.
        Dim pl As Rhino.Geometry.Plane = gan.agxg(Me)
        SingletonSlot213.aihw(docSettings, pl)

        ' Both base curves use ObjectAttributesFactory.aaeo attributes. The first id goes straight
        ' to SingletonSlot184.aifq; the second reaches SingletonSlot175.aiey through the objectId
        ' local.
        SingletonSlot184.aifq(Me, ObjectFactory.AddCurve(DocumentAccess2.GetObjects(doc), fvf.agmq(Me), ObjectAttributesFactory.aaeo(docSettings)))

        Dim objectId As Guid = ObjectFactory.AddCurve(DocumentAccess2.GetObjects(doc), fvc.agmk(Me), ObjectAttributesFactory.aaeo(docSettings))
        SingletonSlot175.aiey(Me, objectId)

        ' hasObject is True only when aihy returns something for the active insert. The active
        ' insert is fetched again inside the If, so the check and the add use separate lookups.
        Dim hasObject As Boolean = IsNothing(SingletonSlot214.aihy(SingletonHolder457.GetActiveInsert(SingletonHolder455.GetPlugIn()))) = False

        If hasObject Then
            ' The aihy object is converted by CurveConverter4.ToNurbsCurve before it is added, and
            ' it gets crl.aafi attributes. Its id goes back to the active insert, not to Me.
            SingletonSlot215.aiia(SingletonHolder457.GetActiveInsert(SingletonHolder455.GetPlugIn()), ObjectFactory.AddCurve(DocumentAccess2.GetObjects(doc), CurveConverter4.ToNurbsCurve(SingletonSlot214.aihy(SingletonHolder457.GetActiveInsert(SingletonHolder455.GetPlugIn()))), crl.aafi(docSettings)))
        End If


        ' When abcm returns False, four curves are added. They come from the plug-in's active-last
        ' object through ban.wxm, CurveOwnerLookup.tjg, pk.ubp and pz.ucp, and all use
        ' AttributeFactory.aaea attributes. Each id goes to its own slot on the active insert, and
        ' the active-last object is looked up again for every curve.
        If BrepSelector.abcm(docSettings) = False Then
            SingletonSlot216.aiic(SingletonHolder457.GetActiveInsert(SingletonHolder455.GetPlugIn()), ObjectFactory.AddCurve(DocumentAccess2.GetObjects(doc), ban.wxm(SingletonHolder456.GetActiveLast(SingletonHolder455.GetPlugIn())), AttributeFactory.aaea(docSettings)))
            SingletonSlot217.aiie(SingletonHolder457.GetActiveInsert(SingletonHolder455.GetPlugIn()), ObjectFactory.AddCurve(DocumentAccess2.GetObjects(doc), CurveOwnerLookup.tjg(SingletonHolder456.GetActiveLast(SingletonHolder455.GetPlugIn())), AttributeFactory.aaea(docSettings)))
            SingletonSlot218.aiig(SingletonHolder457.GetActiveInsert(SingletonHolder455.GetPlugIn()), ObjectFactory.AddCurve(DocumentAccess2.GetObjects(doc), pk.ubp(SingletonHolder456.GetActiveLast(SingletonHolder455.GetPlugIn())), AttributeFactory.aaea(docSettings)))
            SingletonSlot219.aiii(SingletonHolder457.GetActiveInsert(SingletonHolder455.GetPlugIn()), ObjectFactory.AddCurve(DocumentAccess2.GetObjects(doc), pz.ucp(SingletonHolder456.GetActiveLast(SingletonHolder455.GetPlugIn())), AttributeFactory.aaea(docSettings)))

        End If

        ' The group switches are read fresh through SingletonHolder476.GetDocumentSettings rather than from the
        ' docSettings captured above. A False value means the group is added, and the groups are
        ' checked independently, so any mix of them may appear.
        If SingletonSlot055.ahvs(SingletonHolder476.GetDocumentSettings(SingletonHolder455.GetPlugIn())) = False Then

            ' All four objects in this group go through AttributeFactory2.aaia. The gbl.agzc
            ' geometry with SingletonSlot223.aiiq is also used by AddNurbsCurves, so both methods
            ' send an id to that same slot.
            SingletonSlot220.aiik(Me, AttributeFactory2.aaia(DocumentAccess2.GetObjects(doc), gaq.agxm(Me), AttributeReaderShort.GetAttributes(docSettings)))
            SingletonSlot221.aiim(Me, AttributeFactory2.aaia(DocumentAccess2.GetObjects(doc), gbh.agyu(Me), AttributeReaderShort.GetAttributes(docSettings)))
            SingletonSlot222.aiio(Me, AttributeFactory2.aaia(DocumentAccess2.GetObjects(doc), gbj.agyy(Me), AttributeReaderShort.GetAttributes(docSettings)))

            SingletonSlot223.aiiq(Me, AttributeFactory2.aaia(DocumentAccess2.GetObjects(doc), gbl.agzc(Me), AttributeReaderShort.GetAttributes(docSettings)))

            SingletonSlot224.aiis(Me, AttributeFactory2.aaia(DocumentAccess2.GetObjects(doc), gbn.agzg(Me), AttributeReaderShort.GetAttributes(docSettings)))
        End If


        ' Objects added through ObjectFactory.AddCurve take AttributeReaderShortAlt.GetAttributes attributes,
        ' while those added through AttributeFactory2.aaia take AttributeReaderShort.GetAttributes. Keep
        ' each adder paired with its own reader.
        If SingletonSlot062.ahwg(SingletonHolder476.GetDocumentSettings(SingletonHolder455.GetPlugIn())) = False Then
            ' This group interleaves two adders. Geometry from g-class calls goes through
            ' AttributeFactory2.aaia, and curves read from one SingletonSlot go through
            ' ObjectFactory.AddCurve, with the id passed to the slot numbered one higher. For
            ' example, SingletonSlot227.aiiy supplies the curve whose id goes to
            ' SingletonSlot228.aija.
            SingletonSlot225.aiiu(Me, AttributeFactory2.aaia(DocumentAccess2.GetObjects(doc), gbq.agzm(Me), AttributeReaderShort.GetAttributes(docSettings)))

            SingletonSlot226.aiiw(Me, AttributeFactory2.aaia(DocumentAccess2.GetObjects(doc), gbs.agzq(Me), AttributeReaderShort.GetAttributes(docSettings)))

            SingletonSlot228.aija(Me, ObjectFactory.AddCurve(DocumentAccess2.GetObjects(doc), SingletonSlot227.aiiy(Me), AttributeReaderShortAlt.GetAttributes(docSettings)))
            SingletonSlot230.aije(Me, ObjectFactory.AddCurve(DocumentAccess2.GetObjects(doc), SingletonSlot229.aijc(Me), AttributeReaderShortAlt.GetAttributes(docSettings)))
            SingletonSlot232.aiji(Me, ObjectFactory.AddCurve(DocumentAccess2.GetObjects(doc), SingletonSlot231.aijg(Me), AttributeReaderShortAlt.GetAttributes(docSettings)))

            SingletonSlot233.aijk(Me, AttributeFactory2.aaia(DocumentAccess2.GetObjects(doc), gbx.ahaa(Me), AttributeReaderShort.GetAttributes(docSettings)))
            SingletonSlot234.aijm(Me, AttributeFactory2.aaia(DocumentAccess2.GetObjects(doc), gbz.ahae(Me), AttributeReaderShort.GetAttributes(docSettings)))
            SingletonSlot236.aijq(Me, ObjectFactory.AddCurve(DocumentAccess2.GetObjects(doc), SingletonSlot235.aijo(Me), AttributeReaderShortAlt.GetAttributes(docSettings)))

            SingletonSlot238.aiju(Me, ObjectFactory.AddCurve(DocumentAccess2.GetObjects(doc), SingletonSlot237.aijs(Me), AttributeReaderShortAlt.GetAttributes(docSettings)))
            SingletonSlot240.aijy(Me, ObjectFactory.AddCurve(DocumentAccess2.GetObjects(doc), SingletonSlot239.aijw(Me), AttributeReaderShortAlt.GetAttributes(docSettings)))

        End If
        If SingletonSlot067.ahwq(SingletonHolder476.GetDocumentSettings(SingletonHolder455.GetPlugIn())) = False Then

            ' The csx.aaie adds take the same AttributeReaderShort attributes as the
            ' AttributeFactory2.aaia groups.
            SingletonSlot241.aika(Me, csx.aaie(DocumentAccess2.GetObjects(doc), gcf.ahaq(Me), AttributeReaderShort.GetAttributes(docSettings)))
            SingletonSlot242.aikc(Me, csx.aaie(DocumentAccess2.GetObjects(doc), gch.ahau(Me), AttributeReaderShort.GetAttributes(docSettings)))

        End If
        If SingletonSlot072.ahxa(SingletonHolder476.GetDocumentSettings(SingletonHolder455.GetPlugIn())) = False Then

            ' Only AddGeometryObjects checks the ahxa switch. Its six objects go through
            ' AttributeCreatorAlt.aaii with cqv.aaec attributes, an attribute source used nowhere
            ' else in this class file.
            SingletonSlot243.aike(Me, AttributeCreatorAlt.aaii(DocumentAccess2.GetObjects(doc), gav.agxw(Me), cqv.aaec(docSettings)))
            SingletonSlot244.aikg(Me, AttributeCreatorAlt.aaii(DocumentAccess2.GetObjects(doc), gax.agya(Me), cqv.aaec(docSettings)))

            SingletonSlot245.aiki(Me, AttributeCreatorAlt.aaii(DocumentAccess2.GetObjects(doc), gaz.agye(Me), cqv.aaec(docSettings)))
            SingletonSlot246.aikk(Me, AttributeCreatorAlt.aaii(DocumentAccess2.GetObjects(doc), gbb.agyi(Me), cqv.aaec(docSettings)))
            SingletonSlot247.aikm(Me, AttributeCreatorAlt.aaii(DocumentAccess2.GetObjects(doc), gbd.agym(Me), cqv.aaec(docSettings)))
            SingletonSlot248.aiko(Me, AttributeCreatorAlt.aaii(DocumentAccess2.GetObjects(doc), gbf.agyq(Me), cqv.aaec(docSettings)))


        End If

    End Sub


    ''' <summary>
    ''' Adds a list of curves held on this instance when one is usable, and a single fallback curve
    ''' otherwise. The plane from fuf.agkq(Me) goes straight to the settings without a local.
    ''' </summary>
    Friend Sub AddNurbsCurves(ByVal doc As RhinoDoc, ByVal flag As Boolean)
        Dim docSettings As DocumentSettings = SingletonHolder476.GetDocumentSettings(SingletonHolder455.GetPlugIn())
        ' VB's And does not short-circuit, so SingletonSlot249.aikq(Me) is evaluated even when
        ' abcm returns True. addCurves is False when abcm is True or the list is Nothing. This
        ' test reads abcm through a fresh settings lookup, while the later Brep check uses the
        ' docSettings captured above.
        Dim addCurves As Boolean = (BrepSelector.abcm(SingletonHolder476.GetDocumentSettings(SingletonHolder455.GetPlugIn())) = False) And (SingletonSlot249.aikq(Me) IsNot Nothing)

        SingletonSlot213.aihw(docSettings, fuf.agkq(Me))

        If addCurves Then


            ' Even with addCurves True, the list may hold nothing. When aiks returns 0 or less,
            ' the code falls back to the single fum.agle curve. With a three-curve list, AddCurve
            ' and aiku each run three times in list order, and no fallback curve is added.
            If SingletonSlot250.aiks(SingletonSlot249.aikq(Me)) > 0 Then
                For Each curve As Rhino.Geometry.NurbsCurve In SingletonSlot249.aikq(Me)
                    ' Listed curves get ObjectAttributesFactory.aaeo attributes, the same as the
                    ' fallback curve.
                    SingletonSlot251.aiku(Me, ObjectFactory.AddCurve(DocumentAccess2.GetObjects(doc), curve, ObjectAttributesFactory.aaeo(docSettings)))
                Next

            Else
                SingletonSlot176.Store(Me, ObjectFactory.AddCurve(DocumentAccess2.GetObjects(doc), fum.agle(Me), ObjectAttributesFactory.aaeo(docSettings)))

            End If

        Else
            ' Both the empty-list path and this path store through SingletonSlot176.Store. A run
            ' therefore adds either the listed curves or this one curve, never both.
            SingletonSlot176.Store(Me, ObjectFactory.AddCurve(DocumentAccess2.GetObjects(doc), fum.agle(Me), ObjectAttributesFactory.aaeo(docSettings)))

        End If


        ' Only a non-Nothing object is added. It goes through CurveConverter4.ToNurbsCurve first and uses
        ' the crl.aafi attributes.
        If IsNothing(SingletonSlot252.aikw(SingletonHolder457.GetActiveInsert(SingletonHolder455.GetPlugIn()))) = False Then

            SingletonSlot253.aiky(SingletonHolder457.GetActiveInsert(SingletonHolder455.GetPlugIn()), ObjectFactory.AddCurve(DocumentAccess2.GetObjects(doc), CurveConverter4.ToNurbsCurve(SingletonSlot252.aikw(SingletonHolder457.GetActiveInsert(SingletonHolder455.GetPlugIn()))), crl.aafi(docSettings)))


        End If


        If BrepSelector.abcm(docSettings) = False Then
            ' Both the Brep check and the presence check must pass. The aila object is added as it
            ' is, without NURBS conversion, using AttributeFactory.aaea attributes.
            If IsNothing(SingletonSlot254.aila(SingletonHolder457.GetActiveInsert(SingletonHolder455.GetPlugIn()))) = False Then


                SingletonSlot255.ailc(SingletonHolder457.GetActiveInsert(SingletonHolder455.GetPlugIn()), ObjectFactory.AddCurve(DocumentAccess2.GetObjects(doc), SingletonSlot254.aila(SingletonHolder457.GetActiveInsert(SingletonHolder455.GetPlugIn())), AttributeFactory.aaea(docSettings)))


            End If


        End If

        If SingletonSlot055.ahvs(SingletonHolder476.GetDocumentSettings(SingletonHolder455.GetPlugIn())) = False Then


            ' This ahvs group adds three objects. The last one repeats the gbl.agzc and
            ' SingletonSlot223.aiiq pair from AddGeometryObjects.
            SingletonSlot256.aile(Me, AttributeFactory2.aaia(DocumentAccess2.GetObjects(doc), gcl.ahbc(Me), AttributeReaderShort.GetAttributes(docSettings)))

            SingletonSlot257.ailg(Me, AttributeFactory2.aaia(DocumentAccess2.GetObjects(doc), gcn.ahbg(Me), AttributeReaderShort.GetAttributes(docSettings)))
            SingletonSlot223.aiiq(Me, AttributeFactory2.aaia(DocumentAccess2.GetObjects(doc), gbl.agzc(Me), AttributeReaderShort.GetAttributes(docSettings)))

        End If
        If SingletonSlot062.ahwg(SingletonHolder476.GetDocumentSettings(SingletonHolder455.GetPlugIn())) = False Then

            ' The interleaving matches AddGeometryObjects: four AttributeFactory2.aaia adds and
            ' six ObjectFactory.AddCurve adds. Each curve is read from an even-numbered slot from
            ' 260 to 272, and its id goes to the slot one higher.
            SingletonSlot258.aili(Me, AttributeFactory2.aaia(DocumentAccess2.GetObjects(doc), gcp.ahbk(Me), AttributeReaderShort.GetAttributes(docSettings)))

            SingletonSlot259.ailk(Me, AttributeFactory2.aaia(DocumentAccess2.GetObjects(doc), gcr.ahbo(Me), AttributeReaderShort.GetAttributes(docSettings)))
            SingletonSlot261.ailo(Me, ObjectFactory.AddCurve(DocumentAccess2.GetObjects(doc), SingletonSlot260.ailm(Me), AttributeReaderShortAlt.GetAttributes(docSettings)))

            SingletonSlot263.ails(Me, ObjectFactory.AddCurve(DocumentAccess2.GetObjects(doc), SingletonSlot262.ailq(Me), AttributeReaderShortAlt.GetAttributes(docSettings)))
            SingletonSlot265.ailw(Me, ObjectFactory.AddCurve(DocumentAccess2.GetObjects(doc), SingletonSlot264.ailu(Me), AttributeReaderShortAlt.GetAttributes(docSettings)))

            SingletonSlot266.aily(Me, AttributeFactory2.aaia(DocumentAccess2.GetObjects(doc), gcw.ahby(Me), AttributeReaderShort.GetAttributes(docSettings)))

            SingletonSlot267.aima(Me, AttributeFactory2.aaia(DocumentAccess2.GetObjects(doc), gcy.ahcc(Me), AttributeReaderShort.GetAttributes(docSettings)))

            SingletonSlot269.aime(Me, ObjectFactory.AddCurve(DocumentAccess2.GetObjects(doc), SingletonSlot268.aimc(Me), AttributeReaderShortAlt.GetAttributes(docSettings)))

            SingletonSlot271.aimi(Me, ObjectFactory.AddCurve(DocumentAccess2.GetObjects(doc), SingletonSlot270.aimg(Me), AttributeReaderShortAlt.GetAttributes(docSettings)))

            SingletonSlot273.aimm(Me, ObjectFactory.AddCurve(DocumentAccess2.GetObjects(doc), SingletonSlot272.aimk(Me), AttributeReaderShortAlt.GetAttributes(docSettings)))
        End If

        If SingletonSlot067.ahwq(SingletonHolder476.GetDocumentSettings(SingletonHolder455.GetPlugIn())) = False Then


            ' No ahxa group follows in this method, so AttributeCreatorAlt.aaii and cqv.aaec are
            ' not used here.
            SingletonSlot274.aimo(Me, csx.aaie(DocumentAccess2.GetObjects(doc), gdd.ahcm(Me), AttributeReaderShort.GetAttributes(docSettings)))

            SingletonSlot275.aimq(Me, csx.aaie(DocumentAccess2.GetObjects(doc), gdf.ahcq(Me), AttributeReaderShort.GetAttributes(docSettings)))

        End If
    End Sub

    ''' <summary>
    ''' Follows AddNurbsCurves step for step. The plane comes from ContextProvider.agks(Me), the
    ''' curve list from SingletonSlot276.aims, and the fallback curve from fuo.agli, which is stored
    ''' through SingletonSlot177.Store.
    ''' </summary>
    Friend Sub AddPlanarCurves(ByVal doc As RhinoDoc, ByVal flag As Boolean)
        Dim docSettings As DocumentSettings = SingletonHolder476.GetDocumentSettings(SingletonHolder455.GetPlugIn())

        Dim pl As Rhino.Geometry.Plane = ContextProvider.agks(Me)
        SingletonSlot213.aihw(docSettings, pl)

        ' The same non-short-circuit And applies, so aims(Me) is read even when abcm returns True.
        ' As before, abcm is read through a fresh settings lookup here but from docSettings in the
        ' later check.
        Dim addCurves As Boolean = (BrepSelector.abcm(SingletonHolder476.GetDocumentSettings(SingletonHolder455.GetPlugIn())) = False) And (SingletonSlot276.aims(Me) IsNot Nothing)


        If addCurves Then


            ' The size test reuses SingletonSlot250.aiks, the call AddNurbsCurves applies to its
            ' own list. A result of 0 or less routes to the fuo.agli fallback.
            If SingletonSlot250.aiks(SingletonSlot276.aims(Me)) > 0 Then
                For Each curve As Rhino.Geometry.NurbsCurve In SingletonSlot276.aims(Me)
                    SingletonSlot277.aimu(Me, ObjectFactory.AddCurve(DocumentAccess2.GetObjects(doc), curve, ObjectAttributesFactory.aaeo(docSettings)))
                Next

            Else
                SingletonSlot177.Store(Me, ObjectFactory.AddCurve(DocumentAccess2.GetObjects(doc), fuo.agli(Me), ObjectAttributesFactory.aaeo(docSettings)))

            End If


        Else
            SingletonSlot177.Store(Me, ObjectFactory.AddCurve(DocumentAccess2.GetObjects(doc), fuo.agli(Me), ObjectAttributesFactory.aaeo(docSettings)))

        End If


        ' The aimw object on the active insert is added only when present. It is converted by
        ' CurveConverter4.ToNurbsCurve, given crl.aafi attributes, and its id goes to aimy on the
        ' active insert.
        If IsNothing(SingletonSlot278.aimw(SingletonHolder457.GetActiveInsert(SingletonHolder455.GetPlugIn()))) = False Then
            SingletonSlot279.aimy(SingletonHolder457.GetActiveInsert(SingletonHolder455.GetPlugIn()), ObjectFactory.AddCurve(DocumentAccess2.GetObjects(doc), CurveConverter4.ToNurbsCurve(SingletonSlot278.aimw(SingletonHolder457.GetActiveInsert(SingletonHolder455.GetPlugIn()))), crl.aafi(docSettings)))

        End If
        If BrepSelector.abcm(docSettings) = False Then
            ' The aina object is added unconverted with AttributeFactory.aaea attributes, and only
            ' when abcm returns False and the object exists.
            If IsNothing(SingletonSlot280.aina(SingletonHolder457.GetActiveInsert(SingletonHolder455.GetPlugIn()))) = False Then
                SingletonSlot281.ainc(SingletonHolder457.GetActiveInsert(SingletonHolder455.GetPlugIn()), ObjectFactory.AddCurve(DocumentAccess2.GetObjects(doc), SingletonSlot280.aina(SingletonHolder457.GetActiveInsert(SingletonHolder455.GetPlugIn())), AttributeFactory.aaea(docSettings)))

            End If


        End If

        If SingletonSlot055.ahvs(SingletonHolder476.GetDocumentSettings(SingletonHolder455.GetPlugIn())) = False Then

            ' This ahvs group adds three AttributeFactory2.aaia objects. Unlike the other two
            ' methods, it does not pass anything to SingletonSlot223.
            SingletonSlot282.aine(Me, AttributeFactory2.aaia(DocumentAccess2.GetObjects(doc), gdj.ahcy(Me), AttributeReaderShort.GetAttributes(docSettings)))


            SingletonSlot283.aing(Me, AttributeFactory2.aaia(DocumentAccess2.GetObjects(doc), gdl.ahdc(Me), AttributeReaderShort.GetAttributes(docSettings)))
            SingletonSlot284.aini(Me, AttributeFactory2.aaia(DocumentAccess2.GetObjects(doc), gdh.ahcu(Me), AttributeReaderShort.GetAttributes(docSettings)))
        End If


        If SingletonSlot062.ahwg(SingletonHolder476.GetDocumentSettings(SingletonHolder455.GetPlugIn())) = False Then
            ' Four AttributeFactory2.aaia adds and six ObjectFactory.AddCurve adds, in the same
            ' interleaved order. Curves come from odd-numbered slots 287 to 299, and each id goes
            ' to the slot one higher.
            SingletonSlot285.aink(Me, AttributeFactory2.aaia(DocumentAccess2.GetObjects(doc), gdn.ahdg(Me), AttributeReaderShort.GetAttributes(docSettings)))

            SingletonSlot286.ainm(Me, AttributeFactory2.aaia(DocumentAccess2.GetObjects(doc), gdp.ahdk(Me), AttributeReaderShort.GetAttributes(docSettings)))
            SingletonSlot288.ainq(Me, ObjectFactory.AddCurve(DocumentAccess2.GetObjects(doc), SingletonSlot287.aino(Me), AttributeReaderShortAlt.GetAttributes(docSettings)))

            SingletonSlot290.ainu(Me, ObjectFactory.AddCurve(DocumentAccess2.GetObjects(doc), SingletonSlot289.ains(Me), AttributeReaderShortAlt.GetAttributes(docSettings)))


            SingletonSlot292.ainy(Me, ObjectFactory.AddCurve(DocumentAccess2.GetObjects(doc), SingletonSlot291.ainw(Me), AttributeReaderShortAlt.GetAttributes(docSettings)))

            SingletonSlot293.aioa(Me, AttributeFactory2.aaia(DocumentAccess2.GetObjects(doc), gdu.ahdu(Me), AttributeReaderShort.GetAttributes(docSettings)))

            SingletonSlot294.aioc(Me, AttributeFactory2.aaia(DocumentAccess2.GetObjects(doc), gdw.ahdy(Me), AttributeReaderShort.GetAttributes(docSettings)))
            SingletonSlot296.aiog(Me, ObjectFactory.AddCurve(DocumentAccess2.GetObjects(doc), SingletonSlot295.aioe(Me), AttributeReaderShortAlt.GetAttributes(docSettings)))

            SingletonSlot298.aiok(Me, ObjectFactory.AddCurve(DocumentAccess2.GetObjects(doc), SingletonSlot297.aioi(Me), AttributeReaderShortAlt.GetAttributes(docSettings)))
            SingletonSlot300.aioo(Me, ObjectFactory.AddCurve(DocumentAccess2.GetObjects(doc), SingletonSlot299.aiom(Me), AttributeReaderShortAlt.GetAttributes(docSettings)))
        End If

        If SingletonSlot067.ahwq(SingletonHolder476.GetDocumentSettings(SingletonHolder455.GetPlugIn())) = False Then
            ' This is the last group. When ahwq returns True, the method ends after the ahwg
            ' group.
            SingletonSlot301.aioq(Me, csx.aaie(DocumentAccess2.GetObjects(doc), geb.ahei(Me), AttributeReaderShort.GetAttributes(docSettings)))
            SingletonSlot302.aios(Me, csx.aaie(DocumentAccess2.GetObjects(doc), ged.ahem(Me), AttributeReaderShort.GetAttributes(docSettings)))
        End If
    End Sub

End Class
