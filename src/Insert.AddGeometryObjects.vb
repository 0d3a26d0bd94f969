Imports Rhino

Partial Class Insert


    ''' <summary>
    ''' Adds this instance's geometry to doc in a fixed order: the plane-dependent objects first,
    ''' then the setting-gated groups. Ids are written back to slots on Me or on the
    ''' SingletonHolder457 object.
    ''' </summary>
    Friend Sub AddGeometryObjects(ByVal doc As RhinoDoc, ByVal flag As Boolean)
        Dim docSettings As DocumentSettings = SingletonHolder476.tbe(SingletonHolder455.szo())

        Dim pl As Rhino.Geometry.Plane = gan.agxg(Me)
        ' Keep this ahead of every add, because each attribute set below is built from the same
        ' docSettings that receives this plane.
        SingletonSlot213.aihw(docSettings, pl)

        SingletonSlot184.aifq(Me, ObjectFactory.ujl(DocumentAccess2.tle(doc), fvf.agmq(Me), ObjectAttributesFactory.aaeo(docSettings)))

        Dim objectId As Guid = ObjectFactory.ujl(DocumentAccess2.tle(doc), fvc.agmk(Me), ObjectAttributesFactory.aaeo(docSettings))
        SingletonSlot175.aiey(Me, objectId)

        ' A Nothing here skips the add. The same lookup runs again inside the call below, so both
        ' reads must give the same object.
        Dim hasObject As Boolean = IsNothing(SingletonSlot214.aihy(SingletonHolder457.szs(SingletonHolder455.szo()))) = False

        If hasObject Then
            SingletonSlot215.aiia(SingletonHolder457.szs(SingletonHolder455.szo()), ObjectFactory.ujl(DocumentAccess2.tle(doc), CurveConverter4.uef(SingletonSlot214.aihy(SingletonHolder457.szs(SingletonHolder455.szo()))), crl.aafi(docSettings)))
        End If


        ' These four adds happen only where BrepSelector.abcm is False. They use
        ' AttributeFactory.aaea attributes and store their ids on the SingletonHolder457 object
        ' rather than on Me.
        If BrepSelector.abcm(docSettings) = False Then
            SingletonSlot216.aiic(SingletonHolder457.szs(SingletonHolder455.szo()), ObjectFactory.ujl(DocumentAccess2.tle(doc), ban.wxm(SingletonHolder456.szq(SingletonHolder455.szo())), AttributeFactory.aaea(docSettings)))
            SingletonSlot217.aiie(SingletonHolder457.szs(SingletonHolder455.szo()), ObjectFactory.ujl(DocumentAccess2.tle(doc), CurveOwnerLookup.tjg(SingletonHolder456.szq(SingletonHolder455.szo())), AttributeFactory.aaea(docSettings)))
            SingletonSlot218.aiig(SingletonHolder457.szs(SingletonHolder455.szo()), ObjectFactory.ujl(DocumentAccess2.tle(doc), pk.ubp(SingletonHolder456.szq(SingletonHolder455.szo())), AttributeFactory.aaea(docSettings)))
            SingletonSlot219.aiii(SingletonHolder457.szs(SingletonHolder455.szo()), ObjectFactory.ujl(DocumentAccess2.tle(doc), pz.ucp(SingletonHolder456.szq(SingletonHolder455.szo())), AttributeFactory.aaea(docSettings)))

        End If

        ' The group switches are read fresh through SingletonHolder476.tbe rather than from the
        ' docSettings captured above. A False value means the group is added, and the groups are
        ' checked independently, so any mix of them may appear.
        If SingletonSlot055.ahvs(SingletonHolder476.tbe(SingletonHolder455.szo())) = False Then

            SingletonSlot220.aiik(Me, AttributeFactory2.aaia(DocumentAccess2.tle(doc), gaq.agxm(Me), AttributeReaderShort.aaeq(docSettings)))
            SingletonSlot221.aiim(Me, AttributeFactory2.aaia(DocumentAccess2.tle(doc), gbh.agyu(Me), AttributeReaderShort.aaeq(docSettings)))
            SingletonSlot222.aiio(Me, AttributeFactory2.aaia(DocumentAccess2.tle(doc), gbj.agyy(Me), AttributeReaderShort.aaeq(docSettings)))

            SingletonSlot223.aiiq(Me, AttributeFactory2.aaia(DocumentAccess2.tle(doc), gbl.agzc(Me), AttributeReaderShort.aaeq(docSettings)))

            SingletonSlot224.aiis(Me, AttributeFactory2.aaia(DocumentAccess2.tle(doc), gbn.agzg(Me), AttributeReaderShort.aaeq(docSettings)))
        End If


        ' Objects added through ObjectFactory.ujl take AttributeReaderShortAlt.aaes attributes,
        ' while those added through AttributeFactory2.aaia take AttributeReaderShort.aaeq. Keep
        ' each adder paired with its own reader.
        If SingletonSlot062.ahwg(SingletonHolder476.tbe(SingletonHolder455.szo())) = False Then
            SingletonSlot225.aiiu(Me, AttributeFactory2.aaia(DocumentAccess2.tle(doc), gbq.agzm(Me), AttributeReaderShort.aaeq(docSettings)))

            SingletonSlot226.aiiw(Me, AttributeFactory2.aaia(DocumentAccess2.tle(doc), gbs.agzq(Me), AttributeReaderShort.aaeq(docSettings)))

            ' Each line here reads its source from one slot (SingletonSlot227) and stores the new
            ' id in the next (SingletonSlot228). Keep those pairs matched when reordering.
            SingletonSlot228.aija(Me, ObjectFactory.ujl(DocumentAccess2.tle(doc), SingletonSlot227.aiiy(Me), AttributeReaderShortAlt.aaes(docSettings)))
            SingletonSlot230.aije(Me, ObjectFactory.ujl(DocumentAccess2.tle(doc), SingletonSlot229.aijc(Me), AttributeReaderShortAlt.aaes(docSettings)))
            SingletonSlot232.aiji(Me, ObjectFactory.ujl(DocumentAccess2.tle(doc), SingletonSlot231.aijg(Me), AttributeReaderShortAlt.aaes(docSettings)))

            SingletonSlot233.aijk(Me, AttributeFactory2.aaia(DocumentAccess2.tle(doc), gbx.ahaa(Me), AttributeReaderShort.aaeq(docSettings)))
            SingletonSlot234.aijm(Me, AttributeFactory2.aaia(DocumentAccess2.tle(doc), gbz.ahae(Me), AttributeReaderShort.aaeq(docSettings)))
            SingletonSlot236.aijq(Me, ObjectFactory.ujl(DocumentAccess2.tle(doc), SingletonSlot235.aijo(Me), AttributeReaderShortAlt.aaes(docSettings)))

            SingletonSlot238.aiju(Me, ObjectFactory.ujl(DocumentAccess2.tle(doc), SingletonSlot237.aijs(Me), AttributeReaderShortAlt.aaes(docSettings)))
            SingletonSlot240.aijy(Me, ObjectFactory.ujl(DocumentAccess2.tle(doc), SingletonSlot239.aijw(Me), AttributeReaderShortAlt.aaes(docSettings)))

        End If
        If SingletonSlot067.ahwq(SingletonHolder476.tbe(SingletonHolder455.szo())) = False Then

            SingletonSlot241.aika(Me, csx.aaie(DocumentAccess2.tle(doc), gcf.ahaq(Me), AttributeReaderShort.aaeq(docSettings)))
            SingletonSlot242.aikc(Me, csx.aaie(DocumentAccess2.tle(doc), gch.ahau(Me), AttributeReaderShort.aaeq(docSettings)))

        End If
        If SingletonSlot072.ahxa(SingletonHolder476.tbe(SingletonHolder455.szo())) = False Then

            SingletonSlot243.aike(Me, AttributeCreatorAlt.aaii(DocumentAccess2.tle(doc), gav.agxw(Me), cqv.aaec(docSettings)))
            SingletonSlot244.aikg(Me, AttributeCreatorAlt.aaii(DocumentAccess2.tle(doc), gax.agya(Me), cqv.aaec(docSettings)))

            SingletonSlot245.aiki(Me, AttributeCreatorAlt.aaii(DocumentAccess2.tle(doc), gaz.agye(Me), cqv.aaec(docSettings)))
            SingletonSlot246.aikk(Me, AttributeCreatorAlt.aaii(DocumentAccess2.tle(doc), gbb.agyi(Me), cqv.aaec(docSettings)))
            SingletonSlot247.aikm(Me, AttributeCreatorAlt.aaii(DocumentAccess2.tle(doc), gbd.agym(Me), cqv.aaec(docSettings)))
            SingletonSlot248.aiko(Me, AttributeCreatorAlt.aaii(DocumentAccess2.tle(doc), gbf.agyq(Me), cqv.aaec(docSettings)))


        End If

    End Sub


    ''' <summary>
    ''' Adds the NURBS curve list, or a single fallback object, and then the same kind of
    ''' setting-gated groups as AddGeometryObjects.
    ''' </summary>
    Friend Sub AddNurbsCurves(ByVal doc As RhinoDoc, ByVal flag As Boolean)
        Dim docSettings As DocumentSettings = SingletonHolder476.tbe(SingletonHolder455.szo())
        ' And evaluates both operands. That is harmless here because neither side reads from the
        ' list, but any added operand that does read it would need AndAlso.
        Dim addCurves As Boolean = (BrepSelector.abcm(SingletonHolder476.tbe(SingletonHolder455.szo())) = False) And (SingletonSlot249.aikq(Me) IsNot Nothing)

        ' The plane from fuf.agkq is applied before any add, for the same reason as in
        ' AddGeometryObjects.
        SingletonSlot213.aihw(docSettings, fuf.agkq(Me))

        If addCurves Then


            ' The fallback from fum.agle is added both when the list is empty and when addCurves
            ' is False. So ids go either per curve through SingletonSlot251 or once through
            ' SingletonSlot176, never both.
            If SingletonSlot250.aiks(SingletonSlot249.aikq(Me)) > 0 Then
                For Each curve As Rhino.Geometry.NurbsCurve In SingletonSlot249.aikq(Me)
                    SingletonSlot251.aiku(Me, ObjectFactory.ujl(DocumentAccess2.tle(doc), curve, ObjectAttributesFactory.aaeo(docSettings)))
                Next

            Else
                SingletonSlot176.Store(Me, ObjectFactory.ujl(DocumentAccess2.tle(doc), fum.agle(Me), ObjectAttributesFactory.aaeo(docSettings)))

            End If

        Else
            SingletonSlot176.Store(Me, ObjectFactory.ujl(DocumentAccess2.tle(doc), fum.agle(Me), ObjectAttributesFactory.aaeo(docSettings)))

        End If


        ' Only a non-Nothing object is added. It goes through CurveConverter4.uef first and uses
        ' the crl.aafi attributes.
        If IsNothing(SingletonSlot252.aikw(SingletonHolder457.szs(SingletonHolder455.szo()))) = False Then

            SingletonSlot253.aiky(SingletonHolder457.szs(SingletonHolder455.szo()), ObjectFactory.ujl(DocumentAccess2.tle(doc), CurveConverter4.uef(SingletonSlot252.aikw(SingletonHolder457.szs(SingletonHolder455.szo()))), crl.aafi(docSettings)))


        End If


        If BrepSelector.abcm(docSettings) = False Then
            ' This is added only when BrepSelector.abcm is False and the object exists. Unlike the
            ' object above, it is passed on without conversion.
            If IsNothing(SingletonSlot254.aila(SingletonHolder457.szs(SingletonHolder455.szo()))) = False Then


                SingletonSlot255.ailc(SingletonHolder457.szs(SingletonHolder455.szo()), ObjectFactory.ujl(DocumentAccess2.tle(doc), SingletonSlot254.aila(SingletonHolder457.szs(SingletonHolder455.szo())), AttributeFactory.aaea(docSettings)))


            End If


        End If

        If SingletonSlot055.ahvs(SingletonHolder476.tbe(SingletonHolder455.szo())) = False Then


            SingletonSlot256.aile(Me, AttributeFactory2.aaia(DocumentAccess2.tle(doc), gcl.ahbc(Me), AttributeReaderShort.aaeq(docSettings)))

            SingletonSlot257.ailg(Me, AttributeFactory2.aaia(DocumentAccess2.tle(doc), gcn.ahbg(Me), AttributeReaderShort.aaeq(docSettings)))
            ' This repeats the SingletonSlot223.aiiq call from AddGeometryObjects with the same
            ' gbl.agzc source, so when both routines run, the slot receives the result of a second
            ' add.
            SingletonSlot223.aiiq(Me, AttributeFactory2.aaia(DocumentAccess2.tle(doc), gbl.agzc(Me), AttributeReaderShort.aaeq(docSettings)))

        End If
        If SingletonSlot062.ahwg(SingletonHolder476.tbe(SingletonHolder455.szo())) = False Then

            SingletonSlot258.aili(Me, AttributeFactory2.aaia(DocumentAccess2.tle(doc), gcp.ahbk(Me), AttributeReaderShort.aaeq(docSettings)))

            SingletonSlot259.ailk(Me, AttributeFactory2.aaia(DocumentAccess2.tle(doc), gcr.ahbo(Me), AttributeReaderShort.aaeq(docSettings)))
            SingletonSlot261.ailo(Me, ObjectFactory.ujl(DocumentAccess2.tle(doc), SingletonSlot260.ailm(Me), AttributeReaderShortAlt.aaes(docSettings)))

            SingletonSlot263.ails(Me, ObjectFactory.ujl(DocumentAccess2.tle(doc), SingletonSlot262.ailq(Me), AttributeReaderShortAlt.aaes(docSettings)))
            SingletonSlot265.ailw(Me, ObjectFactory.ujl(DocumentAccess2.tle(doc), SingletonSlot264.ailu(Me), AttributeReaderShortAlt.aaes(docSettings)))

            SingletonSlot266.aily(Me, AttributeFactory2.aaia(DocumentAccess2.tle(doc), gcw.ahby(Me), AttributeReaderShort.aaeq(docSettings)))

            SingletonSlot267.aima(Me, AttributeFactory2.aaia(DocumentAccess2.tle(doc), gcy.ahcc(Me), AttributeReaderShort.aaeq(docSettings)))

            SingletonSlot269.aime(Me, ObjectFactory.ujl(DocumentAccess2.tle(doc), SingletonSlot268.aimc(Me), AttributeReaderShortAlt.aaes(docSettings)))

            SingletonSlot271.aimi(Me, ObjectFactory.ujl(DocumentAccess2.tle(doc), SingletonSlot270.aimg(Me), AttributeReaderShortAlt.aaes(docSettings)))

            SingletonSlot273.aimm(Me, ObjectFactory.ujl(DocumentAccess2.tle(doc), SingletonSlot272.aimk(Me), AttributeReaderShortAlt.aaes(docSettings)))
        End If

        If SingletonSlot067.ahwq(SingletonHolder476.tbe(SingletonHolder455.szo())) = False Then


            SingletonSlot274.aimo(Me, csx.aaie(DocumentAccess2.tle(doc), gdd.ahcm(Me), AttributeReaderShort.aaeq(docSettings)))

            SingletonSlot275.aimq(Me, csx.aaie(DocumentAccess2.tle(doc), gdf.ahcq(Me), AttributeReaderShort.aaeq(docSettings)))

        End If
    End Sub

    ''' <summary>
    ''' Mirrors AddNurbsCurves, but the plane comes from ContextProvider.agks, the curves from
    ''' SingletonSlot276, and the fallback id is held in SingletonSlot177.
    ''' </summary>
    Friend Sub AddPlanarCurves(ByVal doc As RhinoDoc, ByVal flag As Boolean)
        Dim docSettings As DocumentSettings = SingletonHolder476.tbe(SingletonHolder455.szo())

        Dim pl As Rhino.Geometry.Plane = ContextProvider.agks(Me)
        SingletonSlot213.aihw(docSettings, pl)

        Dim addCurves As Boolean = (BrepSelector.abcm(SingletonHolder476.tbe(SingletonHolder455.szo())) = False) And (SingletonSlot276.aims(Me) IsNot Nothing)


        If addCurves Then


            ' An empty list falls back to fuo.agli, the same as when addCurves is False.
            If SingletonSlot250.aiks(SingletonSlot276.aims(Me)) > 0 Then
                For Each curve As Rhino.Geometry.NurbsCurve In SingletonSlot276.aims(Me)
                    SingletonSlot277.aimu(Me, ObjectFactory.ujl(DocumentAccess2.tle(doc), curve, ObjectAttributesFactory.aaeo(docSettings)))
                Next

            Else
                SingletonSlot177.Store(Me, ObjectFactory.ujl(DocumentAccess2.tle(doc), fuo.agli(Me), ObjectAttributesFactory.aaeo(docSettings)))

            End If


        Else
            SingletonSlot177.Store(Me, ObjectFactory.ujl(DocumentAccess2.tle(doc), fuo.agli(Me), ObjectAttributesFactory.aaeo(docSettings)))

        End If


        If IsNothing(SingletonSlot278.aimw(SingletonHolder457.szs(SingletonHolder455.szo()))) = False Then
            SingletonSlot279.aimy(SingletonHolder457.szs(SingletonHolder455.szo()), ObjectFactory.ujl(DocumentAccess2.tle(doc), CurveConverter4.uef(SingletonSlot278.aimw(SingletonHolder457.szs(SingletonHolder455.szo()))), crl.aafi(docSettings)))

        End If
        If BrepSelector.abcm(docSettings) = False Then
            If IsNothing(SingletonSlot280.aina(SingletonHolder457.szs(SingletonHolder455.szo()))) = False Then
                SingletonSlot281.ainc(SingletonHolder457.szs(SingletonHolder455.szo()), ObjectFactory.ujl(DocumentAccess2.tle(doc), SingletonSlot280.aina(SingletonHolder457.szs(SingletonHolder455.szo())), AttributeFactory.aaea(docSettings)))

            End If


        End If

        If SingletonSlot055.ahvs(SingletonHolder476.tbe(SingletonHolder455.szo())) = False Then

            SingletonSlot282.aine(Me, AttributeFactory2.aaia(DocumentAccess2.tle(doc), gdj.ahcy(Me), AttributeReaderShort.aaeq(docSettings)))


            SingletonSlot283.aing(Me, AttributeFactory2.aaia(DocumentAccess2.tle(doc), gdl.ahdc(Me), AttributeReaderShort.aaeq(docSettings)))
            SingletonSlot284.aini(Me, AttributeFactory2.aaia(DocumentAccess2.tle(doc), gdh.ahcu(Me), AttributeReaderShort.aaeq(docSettings)))
        End If


        If SingletonSlot062.ahwg(SingletonHolder476.tbe(SingletonHolder455.szo())) = False Then
            SingletonSlot285.aink(Me, AttributeFactory2.aaia(DocumentAccess2.tle(doc), gdn.ahdg(Me), AttributeReaderShort.aaeq(docSettings)))

            SingletonSlot286.ainm(Me, AttributeFactory2.aaia(DocumentAccess2.tle(doc), gdp.ahdk(Me), AttributeReaderShort.aaeq(docSettings)))
            SingletonSlot288.ainq(Me, ObjectFactory.ujl(DocumentAccess2.tle(doc), SingletonSlot287.aino(Me), AttributeReaderShortAlt.aaes(docSettings)))

            SingletonSlot290.ainu(Me, ObjectFactory.ujl(DocumentAccess2.tle(doc), SingletonSlot289.ains(Me), AttributeReaderShortAlt.aaes(docSettings)))


            SingletonSlot292.ainy(Me, ObjectFactory.ujl(DocumentAccess2.tle(doc), SingletonSlot291.ainw(Me), AttributeReaderShortAlt.aaes(docSettings)))

            SingletonSlot293.aioa(Me, AttributeFactory2.aaia(DocumentAccess2.tle(doc), gdu.ahdu(Me), AttributeReaderShort.aaeq(docSettings)))

            SingletonSlot294.aioc(Me, AttributeFactory2.aaia(DocumentAccess2.tle(doc), gdw.ahdy(Me), AttributeReaderShort.aaeq(docSettings)))
            SingletonSlot296.aiog(Me, ObjectFactory.ujl(DocumentAccess2.tle(doc), SingletonSlot295.aioe(Me), AttributeReaderShortAlt.aaes(docSettings)))

            SingletonSlot298.aiok(Me, ObjectFactory.ujl(DocumentAccess2.tle(doc), SingletonSlot297.aioi(Me), AttributeReaderShortAlt.aaes(docSettings)))
            SingletonSlot300.aioo(Me, ObjectFactory.ujl(DocumentAccess2.tle(doc), SingletonSlot299.aiom(Me), AttributeReaderShortAlt.aaes(docSettings)))
        End If

        If SingletonSlot067.ahwq(SingletonHolder476.tbe(SingletonHolder455.szo())) = False Then
            SingletonSlot301.aioq(Me, csx.aaie(DocumentAccess2.tle(doc), geb.ahei(Me), AttributeReaderShort.aaeq(docSettings)))
            SingletonSlot302.aios(Me, csx.aaie(DocumentAccess2.tle(doc), ged.ahem(Me), AttributeReaderShort.aaeq(docSettings)))
        End If
    End Sub

End Class
