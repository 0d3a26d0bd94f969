' These functions test document objects against object ids held by the plug-in's active parts, and
' add a few small geometry and text helpers. The three Has… functions follow one pattern. Each
' walks the objects returned for the document, compares every object's id with ids read from part
' instances fetched through the plug-in singleton, and raises a flag on a match.
' HasPreviewableSelection adds two more sources: a filtered object enumeration and the preview
' conduit's object collection. The conduit check sits inside a Try that resets the flag on any
' exception. MeshSectionToPolylineCurve merges the section polylines of a mesh into one reduced
' point chain and turns it into a curve.
Imports Rhino
Imports Rhino.DocObjects
Imports Rhino.Geometry

Partial Module BrepOperations
    ''' <summary>
    ''' Points are gathered from the polylines that euo.aelk returns for the mesh and plane, walking
    ''' the array with a start index and step read from the data table. The points are reduced by
    ''' wy.uqn, turned into a PolylineCurve, and converted by ose.aygb into the NurbsCurve that is
    ''' returned.
    ''' </summary>
    Public Function MeshSectionToPolylineCurve(sourceMesh As Mesh, sectionPlane As Plane) As NurbsCurve
        Dim sections As Polyline() = euo.aelk(sourceMesh, sectionPlane)
        ' Only a Nothing result takes the early return. An empty array still runs through the rest
        ' of the code, with zero points collected.
        If sections IsNot Nothing Then
            Dim points As List(Of Point3d) = PointListFactory.uqh()
            Dim index As Integer = DataTables.GetInt(0)
            ' Every section visited adds its points in order to one shared list. Consecutive
            ' polylines are therefore joined end to start, with nothing done here about gaps or
            ' repeated points at the seams.
            Do While index < sections.Length
                Dim section As Polyline = sections(index)
                For Each pt As Point3d In section
                    ListAppender.uql(points, pt)
                Next
                index += DataTables.GetInt(2)
            Loop
            ' The reduction tolerance comes from the data table. The reduced array, not the raw
            ' list, feeds the curve, so changing this tolerance changes the curve's vertex count.
            Dim reduced As Point3d() = wy.uqn(points, DataTables.GetDouble(10))
            Dim curvePoints As List(Of Point3d) = PointListFactory.uqh()
            ' The upper bound is reduced.Length minus a table value, so some trailing points of
            ' the reduced array can be left out of the curve. When that bound falls below the
            ' start index, the loop body does not run and the list stays empty.
            For i As Integer = DataTables.GetInt(0) To reduced.Length - DataTables.GetInt(4) Step DataTables.GetInt(2)
                ListAppender.uql(curvePoints, reduced(i))
            Next
            ' A PolylineCurve is built from the copied list. ose.aygb then produces the NurbsCurve
            ' return value from it.
            Dim outline = New PolylineCurve(curvePoints)
            Return ose.aygb(outline)
        End If
        Return Nothing
    End Function

    ''' <summary>
    ''' The flag starts from a table-derived Boolean and is only ever set to a second table-derived
    ''' Boolean on a match. It never flips back, and the loop has no early exit, so every enumerated
    ''' object is still compared after the first hit.
    ''' </summary>
    Public Function HasSelectedCurveObjects(doc As RhinoDoc) As Boolean
        Dim found As Boolean = DataTables.GetInt(0) <> 0
        For Each obj As RhinoObject In InstanceHolder088.adzq(DocumentAccess2.GetObjects(doc), ObjectType.AnyObject)
            ' VB's Or does not short-circuit, so both id getters and their plug-in lookups run for
            ' every object, even when the first comparison already matches.
            If GuidComparer.AreEqual(ObjectIdGetter.GetId(obj), nv.typ(SingletonHolder479.tbk(SingletonHolder455.GetPlugIn()))) Or
               GuidComparer.AreEqual(ObjectIdGetter.GetId(obj), beh.xfa(SingletonHolder479.tbk(SingletonHolder455.GetPlugIn()))) Then
                found = DataTables.GetInt(2) <> 0
            End If
        Next
        Return found
    End Function

    ''' <summary>
    ''' The same match-and-flag pattern is used here, but against ids from three parts: the Last
    ''' part from GetActiveLast, the Insert part from GetActiveInsert, and the part from
    ''' SingletonHolder535.tfs. Supporting another object kind means adding one more Or operand to
    ''' this condition.
    ''' </summary>
    Public Function HasSelectedSupportedObjects(doc As RhinoDoc) As Boolean
        Dim found As Boolean = DataTables.GetInt(0) <> 0
        For Each obj As RhinoObject In InstanceHolder088.adzq(DocumentAccess2.GetObjects(doc), ObjectType.AnyObject)
            ' Each operand fetches the plug-in and its part again. Because Or evaluates every
            ' operand, all of these lookups run for each object in the document, whether or not an
            ' earlier comparison matched.
            If GuidComparer.AreEqual(ObjectIdGetter.GetId(obj), acg.vbe(SingletonHolder456.GetActiveLast(SingletonHolder455.GetPlugIn()))) Or
               GuidComparer.AreEqual(ObjectIdGetter.GetId(obj), ack.vbm(SingletonHolder456.GetActiveLast(SingletonHolder455.GetPlugIn()))) Or
               GuidComparer.AreEqual(ObjectIdGetter.GetId(obj), ShellHolder007.GetId(SingletonHolder456.GetActiveLast(SingletonHolder455.GetPlugIn()))) Or
               GuidComparer.AreEqual(ObjectIdGetter.GetId(obj), ace.vba(SingletonHolder456.GetActiveLast(SingletonHolder455.GetPlugIn()))) Or
               GuidComparer.AreEqual(ObjectIdGetter.GetId(obj), osf.aygd(SingletonHolder456.GetActiveLast(SingletonHolder455.GetPlugIn()))) Or
               GuidComparer.AreEqual(ObjectIdGetter.GetId(obj), osg.aygf(SingletonHolder456.GetActiveLast(SingletonHolder455.GetPlugIn()))) Or
               GuidComparer.AreEqual(ObjectIdGetter.GetId(obj), osh.aygh(SingletonHolder456.GetActiveLast(SingletonHolder455.GetPlugIn()))) Or
               GuidComparer.AreEqual(ObjectIdGetter.GetId(obj), osi.aygj(SingletonHolder456.GetActiveLast(SingletonHolder455.GetPlugIn()))) Or
               GuidComparer.AreEqual(ObjectIdGetter.GetId(obj), acm.vbq(SingletonHolder456.GetActiveLast(SingletonHolder455.GetPlugIn()))) Or
               GuidComparer.AreEqual(ObjectIdGetter.GetId(obj), acs.vcc(SingletonHolder456.GetActiveLast(SingletonHolder455.GetPlugIn()))) Or
               GuidComparer.AreEqual(ObjectIdGetter.GetId(obj), osj.aygl(SingletonHolder456.GetActiveLast(SingletonHolder455.GetPlugIn()))) Or
               GuidComparer.AreEqual(ObjectIdGetter.GetId(obj), osk.aygn(SingletonHolder456.GetActiveLast(SingletonHolder455.GetPlugIn()))) Or
               GuidComparer.AreEqual(ObjectIdGetter.GetId(obj), osl.aygp(SingletonHolder456.GetActiveLast(SingletonHolder455.GetPlugIn()))) Or
               GuidComparer.AreEqual(ObjectIdGetter.GetId(obj), acq.vby(SingletonHolder456.GetActiveLast(SingletonHolder455.GetPlugIn()))) Or
               GuidComparer.AreEqual(ObjectIdGetter.GetId(obj), aco.vbu(SingletonHolder456.GetActiveLast(SingletonHolder455.GetPlugIn()))) Or
               GuidComparer.AreEqual(ObjectIdGetter.GetId(obj), ShellHolder003.vda(SingletonHolder456.GetActiveLast(SingletonHolder455.GetPlugIn()))) Or
               GuidComparer.AreEqual(ObjectIdGetter.GetId(obj), ShellHolder001.vcw(SingletonHolder456.GetActiveLast(SingletonHolder455.GetPlugIn()))) Or
               GuidComparer.AreEqual(ObjectIdGetter.GetId(obj), acw.vck(SingletonHolder456.GetActiveLast(SingletonHolder455.GetPlugIn()))) Or
               GuidComparer.AreEqual(ObjectIdGetter.GetId(obj), acu.vcg(SingletonHolder456.GetActiveLast(SingletonHolder455.GetPlugIn()))) Or
               GuidComparer.AreEqual(ObjectIdGetter.GetId(obj), osm.aygr(SingletonHolder456.GetActiveLast(SingletonHolder455.GetPlugIn()))) Or
               GuidComparer.AreEqual(ObjectIdGetter.GetId(obj), osn.aygt(SingletonHolder456.GetActiveLast(SingletonHolder455.GetPlugIn()))) Or
               GuidComparer.AreEqual(ObjectIdGetter.GetId(obj), oso.aygv(SingletonHolder456.GetActiveLast(SingletonHolder455.GetPlugIn()))) Or
               GuidComparer.AreEqual(ObjectIdGetter.GetId(obj), osp.aygx(SingletonHolder456.GetActiveLast(SingletonHolder455.GetPlugIn()))) Or
               GuidComparer.AreEqual(ObjectIdGetter.GetId(obj), osq.aygz(SingletonHolder456.GetActiveLast(SingletonHolder455.GetPlugIn()))) Or
               GuidComparer.AreEqual(ObjectIdGetter.GetId(obj), osr.ayhb(SingletonHolder456.GetActiveLast(SingletonHolder455.GetPlugIn()))) Or
               GuidComparer.AreEqual(ObjectIdGetter.GetId(obj), oss.ayhd(SingletonHolder456.GetActiveLast(SingletonHolder455.GetPlugIn()))) Or
               GuidComparer.AreEqual(ObjectIdGetter.GetId(obj), ost.ayhf(SingletonHolder456.GetActiveLast(SingletonHolder455.GetPlugIn()))) Or
               GuidComparer.AreEqual(ObjectIdGetter.GetId(obj), osu.ayhh(SingletonHolder456.GetActiveLast(SingletonHolder455.GetPlugIn()))) Or
               GuidComparer.AreEqual(ObjectIdGetter.GetId(obj), aci.vbi(SingletonHolder456.GetActiveLast(SingletonHolder455.GetPlugIn()))) Or
               GuidComparer.AreEqual(ObjectIdGetter.GetId(obj), osv.ayhj(SingletonHolder456.GetActiveLast(SingletonHolder455.GetPlugIn()))) Or
               GuidComparer.AreEqual(ObjectIdGetter.GetId(obj), osw.ayhl(SingletonHolder457.GetActiveInsert(SingletonHolder455.GetPlugIn()))) Or
               GuidComparer.AreEqual(ObjectIdGetter.GetId(obj), osx.ayhn(SingletonHolder457.GetActiveInsert(SingletonHolder455.GetPlugIn()))) Or
               GuidComparer.AreEqual(ObjectIdGetter.GetId(obj), osy.ayhp(SingletonHolder457.GetActiveInsert(SingletonHolder455.GetPlugIn()))) Or
               GuidComparer.AreEqual(ObjectIdGetter.GetId(obj), osz.ayhr(SingletonHolder457.GetActiveInsert(SingletonHolder455.GetPlugIn()))) Or
               GuidComparer.AreEqual(ObjectIdGetter.GetId(obj), ota.ayht(SingletonHolder457.GetActiveInsert(SingletonHolder455.GetPlugIn()))) Or
               GuidComparer.AreEqual(ObjectIdGetter.GetId(obj), otb.ayhv(SingletonHolder457.GetActiveInsert(SingletonHolder455.GetPlugIn()))) Or
               GuidComparer.AreEqual(ObjectIdGetter.GetId(obj), otc.ayhx(SingletonHolder457.GetActiveInsert(SingletonHolder455.GetPlugIn()))) Or
               GuidComparer.AreEqual(ObjectIdGetter.GetId(obj), otd.ayhz(SingletonHolder457.GetActiveInsert(SingletonHolder455.GetPlugIn()))) Or
               GuidComparer.AreEqual(ObjectIdGetter.GetId(obj), ote.ayib(SingletonHolder457.GetActiveInsert(SingletonHolder455.GetPlugIn()))) Or
               GuidComparer.AreEqual(ObjectIdGetter.GetId(obj), otf.ayid(SingletonHolder457.GetActiveInsert(SingletonHolder455.GetPlugIn()))) Or
               GuidComparer.AreEqual(ObjectIdGetter.GetId(obj), otg.ayif(SingletonHolder457.GetActiveInsert(SingletonHolder455.GetPlugIn()))) Or
               GuidComparer.AreEqual(ObjectIdGetter.GetId(obj), oth.ayih(SingletonHolder457.GetActiveInsert(SingletonHolder455.GetPlugIn()))) Or
               GuidComparer.AreEqual(ObjectIdGetter.GetId(obj), oti.ayij(SingletonHolder457.GetActiveInsert(SingletonHolder455.GetPlugIn()))) Or
               GuidComparer.AreEqual(ObjectIdGetter.GetId(obj), otj.ayil(SingletonHolder457.GetActiveInsert(SingletonHolder455.GetPlugIn()))) Or
               GuidComparer.AreEqual(ObjectIdGetter.GetId(obj), otk.ayin(SingletonHolder457.GetActiveInsert(SingletonHolder455.GetPlugIn()))) Or
               GuidComparer.AreEqual(ObjectIdGetter.GetId(obj), otl.ayip(SingletonHolder457.GetActiveInsert(SingletonHolder455.GetPlugIn()))) Or
               GuidComparer.AreEqual(ObjectIdGetter.GetId(obj), otm.ayir(SingletonHolder457.GetActiveInsert(SingletonHolder455.GetPlugIn()))) Or
               GuidComparer.AreEqual(ObjectIdGetter.GetId(obj), otn.ayit(SingletonHolder457.GetActiveInsert(SingletonHolder455.GetPlugIn()))) Or
               GuidComparer.AreEqual(ObjectIdGetter.GetId(obj), oto.ayiv(SingletonHolder457.GetActiveInsert(SingletonHolder455.GetPlugIn()))) Or
               GuidComparer.AreEqual(ObjectIdGetter.GetId(obj), otp.ayix(SingletonHolder457.GetActiveInsert(SingletonHolder455.GetPlugIn()))) Or
               GuidComparer.AreEqual(ObjectIdGetter.GetId(obj), otq.ayiz(SingletonHolder457.GetActiveInsert(SingletonHolder455.GetPlugIn()))) Or
               GuidComparer.AreEqual(ObjectIdGetter.GetId(obj), otr.ayjb(SingletonHolder535.tfs(SingletonHolder455.GetPlugIn()))) Or
               GuidComparer.AreEqual(ObjectIdGetter.GetId(obj), ots.ayjd(SingletonHolder535.tfs(SingletonHolder455.GetPlugIn()))) Or
               GuidComparer.AreEqual(ObjectIdGetter.GetId(obj), ott.ayjf(SingletonHolder535.tfs(SingletonHolder455.GetPlugIn()))) Or
               GuidComparer.AreEqual(ObjectIdGetter.GetId(obj), otu.ayjh(SingletonHolder535.tfs(SingletonHolder455.GetPlugIn()))) Or
               GuidComparer.AreEqual(ObjectIdGetter.GetId(obj), otv.ayjj(SingletonHolder535.tfs(SingletonHolder455.GetPlugIn()))) Or
               GuidComparer.AreEqual(ObjectIdGetter.GetId(obj), otw.ayjl(SingletonHolder535.tfs(SingletonHolder455.GetPlugIn()))) Then
                ' A match only sets the flag. The loop keeps going, so the cost grows with the
                ' object count times the number of id getters above.
                found = DataTables.GetInt(2) <> 0
            End If
        Next
        Return found
    End Function

    ''' <summary>
    ''' The label is built digit by digit. Each pass takes a remainder by a table-supplied base,
    ''' maps it to a character through otx.ayjn, and prepends that character, so the most
    ''' significant digit ends up first. If index does not exceed the loop's table bound on entry,
    ''' the loop is skipped and the label stays empty.
    ''' </summary>
    Public Function ColumnLabelFromIndex(index As Integer) As String
        Dim letter As Char
        Dim number As Integer = index
        Dim label As String = String.Empty
        Do While number > DataTables.GetInt(0)
            ' The remainder is taken after subtracting a table offset. The same remainder is then
            ' added to a table character-code base to pick the character, and is also removed from
            ' number before the division that moves to the next digit.
            Dim remainder As Integer = (number - DataTables.GetInt(2)) Mod DataTables.GetInt(42)
            letter = otx.ayjn(DataTables.GetInt(66) + remainder)
            label = TextFormatter3.Concat(oty.ayjp(letter), label)
            ' The division is done in Double and brought back to Integer through
            ' SingletonHolder465.tai and CInt. CInt rounds halves to even, so the value tai
            ' returns decides the next digit.
            number = CInt(SingletonHolder465.tai((number - remainder) / DataTables.GetDouble(183)))
        Loop
        ' This check also runs when the label is empty. When tis, called with the label, a
        ' string-table entry and a Boolean argument, returns the table value, a second
        ' string-table entry is appended.
        If SingletonHolder574.tis(label, StringTable.sus(76666), DataTables.GetInt(0) <> 0) = DataTables.GetInt(0) Then
            label = TextFormatter3.Concat(label, StringTable.sus(76670))
        End If
        Return label
    End Function

    ''' <summary>
    ''' The three parts are fetched once up front, unlike the other checks, which look them up again
    ''' inside every comparison. The flag can be raised by any of three sources: the id loop, the
    ''' filtered enumeration, and the preview conduit.
    ''' </summary>
    Public Function HasPreviewableSelection(doc As RhinoDoc) As Boolean
        Dim insertPart As Global.BrariRex.Insert = SingletonHolder457.GetActiveInsert(SingletonHolder455.GetPlugIn())
        Dim bottomPart As Global.BrariRex.Bottom = SingletonHolder535.tfs(SingletonHolder455.GetPlugIn())
        Dim lastPart As Global.BrariRex.Last = SingletonHolder456.GetActiveLast(SingletonHolder455.GetPlugIn())
        Dim found As Boolean = DataTables.GetInt(0) <> 0

        For Each obj As RhinoObject In InstanceHolder088.adzq(DocumentAccess2.GetObjects(doc), ObjectType.AnyObject)
            ' Object ids are compared mainly with ids from the Last part, plus two ids from the
            ' Insert part. Or evaluates every operand for each object.
            If GuidComparer.AreEqual(ObjectIdGetter.GetId(obj), nc.txd(lastPart)) Or
               GuidComparer.AreEqual(ObjectIdGetter.GetId(obj), ne.txh(lastPart)) Or
               GuidComparer.AreEqual(ObjectIdGetter.GetId(obj), nd.txf(lastPart)) Or
               GuidComparer.AreEqual(ObjectIdGetter.GetId(obj), nb.txb(lastPart)) Or
               GuidComparer.AreEqual(ObjectIdGetter.GetId(obj), abe.uyz(lastPart)) Or
               GuidComparer.AreEqual(ObjectIdGetter.GetId(obj), atd.wis(lastPart)) Or
               GuidComparer.AreEqual(ObjectIdGetter.GetId(obj), otz.ayjr(lastPart)) Or
               GuidComparer.AreEqual(ObjectIdGetter.GetId(obj), aay.uyn(insertPart)) Or
               GuidComparer.AreEqual(ObjectIdGetter.GetId(obj), aay.uyn(insertPart)) Or
               GuidComparer.AreEqual(ObjectIdGetter.GetId(obj), LayerFinder.GetObjectId(insertPart)) Or
               GuidComparer.AreEqual(ObjectIdGetter.GetId(obj), ate.wiu(lastPart)) Or
               GuidComparer.AreEqual(ObjectIdGetter.GetId(obj), atf.wiw(lastPart)) Or
               GuidComparer.AreEqual(ObjectIdGetter.GetId(obj), oua.ayjt(lastPart)) Then
                found = DataTables.GetInt(2) <> 0
            End If
        Next

        ' This is a second, independent source: the document objects selected by enumerator
        ' settings whose filter comes from a string-table entry. Any non-empty result sets the
        ' flag, whatever the id loop found. Count() walks the whole filtered sequence.
        Dim settings = New ObjectEnumeratorSettings
        ObjectFilterSetter.tlw(settings, StringTable.sus(76613))
        Dim filtered As IEnumerable(Of RhinoObject) = ObjectEnumeratorBuilder.tmc(DocumentAccess2.GetObjects(doc), settings)
        If filtered.Count() > DataTables.GetInt(0) Then
            found = DataTables.GetInt(2) <> 0
        End If

        Try
            ' The conduit check runs only when tiu reports False for the Last part and tis returns
            ' the table value for the plug-in's string. Both sides are evaluated because Or does
            ' not short-circuit.
            If Not (ObjectTypeChecks.tiu(lastPart) Or SingletonHolder574.tis(SingletonHolder573.tiq(SingletonHolder455.GetPlugIn()), StringTable.sus(76625), DataTables.GetInt(0) <> 0) <> DataTables.GetInt(0)) Then
                ' The conduit's PreviewObjects is a shared static collection. Its size, as
                ' returned by oub.ayjv, is compared against the table value.
                If oub.ayjv(Global.BrariRex.PreviewModule.PreviewConduit.PreviewObjects) <> DataTables.GetInt(0) Then
                    found = DataTables.GetInt(2) <> 0
                End If
            End If
        Catch ex As Exception
            ' Any exception resets the flag to its starting value. This discards matches already
            ' found by the id loop and the filtered enumeration, not just the conduit result.
            found = DataTables.GetInt(0) <> 0
        End Try
        Return found
    End Function

    ''' <summary>
    ''' The source is a Structure passed ByVal, so the caller's vector is unaffected. The copy is
    ''' handed to VectorNormalizer.van and then returned.
    ''' </summary>
    Public Function UnitizeVector(source As Vector3d) As Vector3d
        Dim result, vector As Vector3d
        vector = New Vector3d(source)
        VectorNormalizer.van(vector)
        result = vector
        Return result
    End Function

    ''' <summary>
    ''' Only the duplicate made by CurveConverter3.Duplicate is passed to CurveDisposer.uvb. The
    ''' caller's curve is never given to uvb, and the duplicate is what gets returned.
    ''' </summary>
    Public Function DuplicateAndPrepareCurve(source As Curve) As Curve
        Dim result, duplicate As Curve
        duplicate = CurveConverter3.Duplicate(source)
        CurveDisposer.uvb(duplicate)
        result = duplicate
        Return result
    End Function
End Module
