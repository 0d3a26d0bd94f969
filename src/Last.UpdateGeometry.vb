' Refreshes geometry held on a shared target object from a model mesh, and passes the RhinoDoc to
' the same target, with each step gated by which keys the document settings' kind contains.
' UpdateGeometry first requires a mesh from the model reached through
' SingletonHolder455.GetInstance(). It then splits, sections or evaluates that mesh and hands each
' result to one SelfHolder per gate; its Boolean argument opens every gate.
' ApplyDocumentAttributes runs the same kind of key tests with no mesh check and passes the
' RhinoDoc itself to a different set of SelfHolders. Both methods reread the singleton instance,
' settings and target on every call and return a flag read from DataTables rather than one tied to
' the work done.
#Region "Option / Import"
Imports Rhino
Imports Rhino.Geometry

#End Region
Partial Public Class Last

#Region "Functions"

    ''' <summary>
    ''' Gates are tested independently and in source order, so any number of them can fire in one
    ''' call, and b = True makes all sixteen fire. When the model has no mesh, no gate is tested and
    ''' only the return flag is produced.
    ''' </summary>
    Friend Function UpdateGeometry(a As RhinoDoc, b As Boolean) As Boolean

        ' Each later step fetches the mesh again through this same chain instead of keeping it in
        ' a variable, so every result comes from whatever the chain returns at that moment.
        If MeshSource.GetMesh(SingletonHolder479.GetModel(SingletonHolder455.GetInstance())) Is Nothing = False Then
            ' Only the Else path acts: a console line is written when Compare's result equals
            ' DataTables.GetInt(0). The outcome has no effect on any later step.
            If SingletonHolder574.Compare(SingletonHolder573.GetText(SingletonHolder455.GetInstance()), StringTable.GetString(77918), DataTables.GetInt(0) <> 0) <> DataTables.GetInt(0) Then
            Else
                ConsoleOutput.WriteLine(StringTable.GetString(77907))
            End If
            ' The settings are fetched once, but the kind is resolved again for every key test
            ' below. Each test is a containment check of a StringTable string within that kind.
            Dim p As DocumentSettings = SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())
            ' Visual Basic's Or evaluates both operands, so KeyMatcher.Contains still runs when b
            ' is True; b only widens the gate.
            If KeyMatcher.Contains(ObjectKindResolver.GetKind(p), StringTable.GetString(118716)) Or b = True Then
                ' The split plane's point takes its third coordinate from
                ' ScaleCalculator2.GetScale(Me) times DataTables.GetDouble(271) plus
                ' OffsetCalculator.GetOffset(Me). For example, a scale of 2, a factor of 10 and an
                ' offset of 5 would give 25. The normal puts entry 21 in the third component.
                Dim PrPlaneDo As New Rhino.Geometry.Plane(New Rhino.Geometry.Point3d(DataTables.GetDouble(13), DataTables.GetDouble(13), ScaleCalculator2.GetScale(Me) * DataTables.GetDouble(271) + OffsetCalculator.GetOffset(Me)), New Rhino.Geometry.Vector3d(DataTables.GetDouble(13), DataTables.GetDouble(13), DataTables.GetDouble(21)))
                ' The slice may give several pieces. The loop below keeps only one of them.
                ' (MeshSlicer.Slice is the mesh's plane sections, polylines, as Foot.Import3DFootModel.vb reads them; the
                ' pieces here are the mesh split by the plane, MeshSlicer.Split.)
                Dim prBrepB() As Rhino.Geometry.Mesh = MeshSlicer.Split(MeshSource.GetMesh(SingletonHolder479.GetModel(SingletonHolder455.GetInstance())), PrPlaneDo)

                Dim a1 As Double
                ' b1 starts at DataTables.GetDouble(20) and holds the running lowest minimum Z. A
                ' piece is kept only if it goes strictly below b1, so if no piece is lower than
                ' the starting value, brep1 stays Nothing.
                Dim b1 As Double = DataTables.GetDouble(20)
                Dim brep1 As Rhino.Geometry.Mesh
                ' A Nothing result from Split is replaced by an empty array, so the loop just does
                ' nothing. Trace: pieces whose lowest Z is 4, -1 and 3, with a starting bound
                ' above all three. 4 is taken first, -1 replaces it and 3 does not, so brep1 ends
                ' as the -1 piece. With equal minima the earlier piece stays, because the test is
                ' strict.
                For Each mesh1 As Rhino.Geometry.Mesh In If(prBrepB, New Rhino.Geometry.Mesh() {})
                    ' The box comes from BoundingBoxFactory with a flag derived from
                    ' DataTables.GetInt(0); only the Z of its minimum corner takes part in the
                    ' comparison.
                    Dim a4 As Rhino.Geometry.BoundingBox = BoundingBoxFactory.GetBoundingBox(mesh1, DataTables.GetInt(0) <> 0)
                    Dim minPoint As Rhino.Geometry.Point3d = BoundingBoxMin.GetMin(a4)
                    a1 = CoordinateZ.GetValue(minPoint)
                    If a1 < b1 Then
                        b1 = a1
                        brep1 = mesh1
                    End If
                Next
                ' The chosen piece is sectioned again with a second plane. Only the first polyline
                ' of that section is passed on, as a curve; with no piece or no section the target
                ' gets Nothing, as in the branch below.
                Dim a2() As Rhino.Geometry.Polyline = Nothing
                If brep1 IsNot Nothing Then
                    ' The second plane has entry 13 for every coordinate of its point and the same
                    ' normal as the split plane, so the two planes differ only in their point.
                    a2 = PlaneSectioner.Section(brep1, New Rhino.Geometry.Plane(New Rhino.Geometry.Point3d(DataTables.GetDouble(13), DataTables.GetDouble(13), DataTables.GetDouble(13)), New Rhino.Geometry.Vector3d(DataTables.GetDouble(13), DataTables.GetDouble(13), DataTables.GetDouble(21))))
                End If
                ' The same table entry serves as both the length bound and the index, so the
                ' indexed polyline is read only when the array is longer than that entry.
                If a2 IsNot Nothing AndAlso a2.Length > DataTables.GetInt(0) Then
                    SelfHolder379.Apply(SingletonHolder456.GetTarget(SingletonHolder455.GetInstance()), PolylineConverter.ToCurve(a2(DataTables.GetInt(0))))
                Else
                    SelfHolder379.Apply(SingletonHolder456.GetTarget(SingletonHolder455.GetInstance()), Nothing)
                End If
            End If

            ' This gate sections the whole mesh, not a split piece. Its plane's normal puts entry
            ' 21 in the second component instead of the third.
            If KeyMatcher.Contains(ObjectKindResolver.GetKind(p), StringTable.GetString(118705)) Or KeyMatcher.Contains(ObjectKindResolver.GetKind(p), StringTable.GetString(118709)) Or KeyMatcher.Contains(ObjectKindResolver.GetKind(p), StringTable.GetString(118665)) Or b = True Then
                Dim a3() As Rhino.Geometry.Polyline = PlaneSectioner.Section(MeshSource.GetMesh(SingletonHolder479.GetModel(SingletonHolder455.GetInstance())), New Rhino.Geometry.Plane(New Rhino.Geometry.Point3d(DataTables.GetDouble(13), DataTables.GetDouble(13), DataTables.GetDouble(13)), New Rhino.Geometry.Vector3d(DataTables.GetDouble(13), DataTables.GetDouble(21), DataTables.GetDouble(13))))
                ' An empty array and a Nothing result are treated alike: in both cases
                ' SelfHolder380 receives Nothing for the target.
                If a3 IsNot Nothing Then
                    If a3.Length > DataTables.GetInt(0) Then
                        SelfHolder380.Apply(SingletonHolder456.GetTarget(SingletonHolder455.GetInstance()), PolylineConverter.ToCurve(a3(DataTables.GetInt(0))))
                    Else
                        SelfHolder380.Apply(SingletonHolder456.GetTarget(SingletonHolder455.GetInstance()), Nothing)
                    End If
                Else
                    SelfHolder380.Apply(SingletonHolder456.GetTarget(SingletonHolder455.GetInstance()), Nothing)
                End If
            End If
            ' Each gate from here on follows one pattern. SingletonSlot025.Evaluate takes the
            ' current mesh and a value read from this instance through that gate's own Holder, and
            ' its result goes to one SelfHolder on the target. Holders and SelfHolders are paired
            ' one to one.
            If KeyMatcher.Contains(ObjectKindResolver.GetKind(p), StringTable.GetString(118658)) Or b = True Then
                SelfHolder381.Apply(SingletonHolder456.GetTarget(SingletonHolder455.GetInstance()), SingletonSlot025.Evaluate(MeshSource.GetMesh(SingletonHolder479.GetModel(SingletonHolder455.GetInstance())), Holder319.GetValue(Me)))
            End If
            ' A multi-key gate opens when any one of its keys is in the kind. A kind that holds
            ' keys from several gates fires all of them.
            If KeyMatcher.Contains(ObjectKindResolver.GetKind(p), StringTable.GetString(118662)) Or KeyMatcher.Contains(ObjectKindResolver.GetKind(p), StringTable.GetString(118683)) Or KeyMatcher.Contains(ObjectKindResolver.GetKind(p), StringTable.GetString(118684)) Or b = True Then
                SelfHolder382.Apply(SingletonHolder456.GetTarget(SingletonHolder455.GetInstance()), SingletonSlot025.Evaluate(MeshSource.GetMesh(SingletonHolder479.GetModel(SingletonHolder455.GetInstance())), SectionHolder.GetValue(Me)))
            End If

            ' SelfHolder383 is paired with Holder347; this gate is tested even when earlier gates
            ' have fired.
            If KeyMatcher.Contains(ObjectKindResolver.GetKind(p), StringTable.GetString(118673)) Or KeyMatcher.Contains(ObjectKindResolver.GetKind(p), StringTable.GetString(118762)) Or KeyMatcher.Contains(ObjectKindResolver.GetKind(p), StringTable.GetString(118767)) Or b = True Then
                SelfHolder383.Apply(SingletonHolder456.GetTarget(SingletonHolder455.GetInstance()), SingletonSlot025.Evaluate(MeshSource.GetMesh(SingletonHolder479.GetModel(SingletonHolder455.GetInstance())), Holder347.GetValue(Me)))
            End If

            ' Single-key gates such as this one respond only to their own key or to b.
            If KeyMatcher.Contains(ObjectKindResolver.GetKind(p), StringTable.GetString(118752)) Or b = True Then
                SelfHolder384.Apply(SingletonHolder456.GetTarget(SingletonHolder455.GetInstance()), SingletonSlot025.Evaluate(MeshSource.GetMesh(SingletonHolder479.GetModel(SingletonHolder455.GetInstance())), Holder405.GetValue(Me)))
            End If
            ' The order of these blocks is the order in which the SelfHolders receive values on
            ' the target.
            If KeyMatcher.Contains(ObjectKindResolver.GetKind(p), StringTable.GetString(118757)) Or KeyMatcher.Contains(ObjectKindResolver.GetKind(p), StringTable.GetString(118782)) Or KeyMatcher.Contains(ObjectKindResolver.GetKind(p), StringTable.GetString(118771)) Or b = True Then
                SelfHolder385.Apply(SingletonHolder456.GetTarget(SingletonHolder455.GetInstance()), SingletonSlot025.Evaluate(MeshSource.GetMesh(SingletonHolder479.GetModel(SingletonHolder455.GetInstance())), Holder311.GetValue(Me)))
            End If

            If KeyMatcher.Contains(ObjectKindResolver.GetKind(p), StringTable.GetString(118772)) Or KeyMatcher.Contains(ObjectKindResolver.GetKind(p), StringTable.GetString(118733)) Or KeyMatcher.Contains(ObjectKindResolver.GetKind(p), StringTable.GetString(118721)) Or b = True Then
                SelfHolder386.Apply(SingletonHolder456.GetTarget(SingletonHolder455.GetInstance()), SingletonSlot025.Evaluate(MeshSource.GetMesh(SingletonHolder479.GetModel(SingletonHolder455.GetInstance())), Holder193.GetValue(Me)))
            End If

            ' SelfHolder387 takes the evaluation against Holder200's value; its three keys follow
            ' the any-match rule.
            If KeyMatcher.Contains(ObjectKindResolver.GetKind(p), StringTable.GetString(118725)) Or KeyMatcher.Contains(ObjectKindResolver.GetKind(p), StringTable.GetString(118738)) Or KeyMatcher.Contains(ObjectKindResolver.GetKind(p), StringTable.GetString(118742)) Or b = True Then
                SelfHolder387.Apply(SingletonHolder456.GetTarget(SingletonHolder455.GetInstance()), SingletonSlot025.Evaluate(MeshSource.GetMesh(SingletonHolder479.GetModel(SingletonHolder455.GetInstance())), Holder200.GetValue(Me)))
            End If
            ' The four gates from here through SelfHolder391 each test a single key.
            If KeyMatcher.Contains(ObjectKindResolver.GetKind(p), StringTable.GetString(118570)) Or b = True Then
                SelfHolder388.Apply(SingletonHolder456.GetTarget(SingletonHolder455.GetInstance()), SingletonSlot025.Evaluate(MeshSource.GetMesh(SingletonHolder479.GetModel(SingletonHolder455.GetInstance())), Holder159.GetValue(Me)))
            End If

            If KeyMatcher.Contains(ObjectKindResolver.GetKind(p), StringTable.GetString(118575)) Or b = True Then
                SelfHolder389.Apply(SingletonHolder456.GetTarget(SingletonHolder455.GetInstance()), SingletonSlot025.Evaluate(MeshSource.GetMesh(SingletonHolder479.GetModel(SingletonHolder455.GetInstance())), Holder178.GetValue(Me)))
            End If
            If KeyMatcher.Contains(ObjectKindResolver.GetKind(p), StringTable.GetString(118560)) Or b = True Then
                SelfHolder390.Apply(SingletonHolder456.GetTarget(SingletonHolder455.GetInstance()), SingletonSlot025.Evaluate(MeshSource.GetMesh(SingletonHolder479.GetModel(SingletonHolder455.GetInstance())), Holder149.GetValue(Me)))
            End If

            If KeyMatcher.Contains(ObjectKindResolver.GetKind(p), StringTable.GetString(118565)) Or b = True Then
                SelfHolder391.Apply(SingletonHolder456.GetTarget(SingletonHolder455.GetInstance()), SingletonSlot025.Evaluate(MeshSource.GetMesh(SingletonHolder479.GetModel(SingletonHolder455.GetInstance())), Holder155.GetValue(Me)))
            End If

            ' SelfHolder392 takes the evaluation against Holder453's value, on the same mesh chain
            ' as the other gates.
            If KeyMatcher.Contains(ObjectKindResolver.GetKind(p), StringTable.GetString(118590)) Or b = True Then
                SelfHolder392.Apply(SingletonHolder456.GetTarget(SingletonHolder455.GetInstance()), SingletonSlot025.Evaluate(MeshSource.GetMesh(SingletonHolder479.GetModel(SingletonHolder455.GetInstance())), Holder453.GetValue(Me)))
            End If

            If KeyMatcher.Contains(ObjectKindResolver.GetKind(p), StringTable.GetString(118579)) Or b = True Then
                SelfHolder393.Apply(SingletonHolder456.GetTarget(SingletonHolder455.GetInstance()), SingletonSlot025.Evaluate(MeshSource.GetMesh(SingletonHolder479.GetModel(SingletonHolder455.GetInstance())), Holder485.GetValue(Me)))
            End If

            ' This is the last gate of the method; any of its three keys, or b, lets SelfHolder394
            ' receive its value.
            If KeyMatcher.Contains(ObjectKindResolver.GetKind(p), StringTable.GetString(118580)) Or KeyMatcher.Contains(ObjectKindResolver.GetKind(p), StringTable.GetString(118542)) Or KeyMatcher.Contains(ObjectKindResolver.GetKind(p), StringTable.GetString(118528)) Or b = True Then
                SelfHolder394.Apply(SingletonHolder456.GetTarget(SingletonHolder455.GetInstance()), SingletonSlot025.Evaluate(MeshSource.GetMesh(SingletonHolder479.GetModel(SingletonHolder455.GetInstance())), Holder426.GetValue(Me)))
            End If
        End If
        ' The result comes from DataTables.GetInt(2) alone, so it does not show whether the mesh
        ' existed or whether any gate fired.
        Return DataTables.GetInt(2) <> 0
    End Function

    ''' <summary>
    ''' Passes the RhinoDoc to SelfHolder395 through SelfHolder415 on the target, each behind its
    ''' own key test. There is no mesh check and no flag that forces the gates, so only keys found
    ''' in the settings' kind lead to calls.
    ''' </summary>
    Friend Function ApplyDocumentAttributes(a As Rhino.RhinoDoc)

        Dim p1 As DocumentSettings = SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())
        ' Only this first test is stored in a variable; it is used once, just like the inline
        ' tests that follow.
        Dim bcx As Boolean = KeyMatcher.Contains(ObjectKindResolver.GetKind(p1), StringTable.GetString(118554))

        If bcx Then
            SelfHolder395.Apply(SingletonHolder456.GetTarget(SingletonHolder455.GetInstance()), a)
        End If
        If KeyMatcher.Contains(ObjectKindResolver.GetKind(p1), StringTable.GetString(118559)) Then
            SelfHolder396.Apply(SingletonHolder456.GetTarget(SingletonHolder455.GetInstance()), a)
        End If
        If KeyMatcher.Contains(ObjectKindResolver.GetKind(p1), StringTable.GetString(118544)) Then
            SelfHolder397.Apply(SingletonHolder456.GetTarget(SingletonHolder455.GetInstance()), a)
        End If
        ' This gate takes five keys, and any one of them is enough to call SelfHolder398.
        If KeyMatcher.Contains(ObjectKindResolver.GetKind(p1), StringTable.GetString(118549)) Or KeyMatcher.Contains(ObjectKindResolver.GetKind(p1), StringTable.GetString(118633)) Or KeyMatcher.Contains(ObjectKindResolver.GetKind(p1), StringTable.GetString(118637)) Or KeyMatcher.Contains(ObjectKindResolver.GetKind(p1), StringTable.GetString(118630)) Or KeyMatcher.Contains(ObjectKindResolver.GetKind(p1), StringTable.GetString(118643)) Then
            SelfHolder398.Apply(SingletonHolder456.GetTarget(SingletonHolder455.GetInstance()), a)
        End If
        If KeyMatcher.Contains(ObjectKindResolver.GetKind(p1), StringTable.GetString(118604)) Or KeyMatcher.Contains(ObjectKindResolver.GetKind(p1), StringTable.GetString(118598)) Then
            SelfHolder399.Apply(SingletonHolder456.GetTarget(SingletonHolder455.GetInstance()), a)
        End If
        If KeyMatcher.Contains(ObjectKindResolver.GetKind(p1), StringTable.GetString(118616)) Or KeyMatcher.Contains(ObjectKindResolver.GetKind(p1), StringTable.GetString(118610)) Then
            SelfHolder400.Apply(SingletonHolder456.GetTarget(SingletonHolder455.GetInstance()), a)
        End If
        If KeyMatcher.Contains(ObjectKindResolver.GetKind(p1), StringTable.GetString(118612)) Or KeyMatcher.Contains(ObjectKindResolver.GetKind(p1), StringTable.GetString(118446)) Then
            SelfHolder401.Apply(SingletonHolder456.GetTarget(SingletonHolder455.GetInstance()), a)
        End If
        If KeyMatcher.Contains(ObjectKindResolver.GetKind(p1), StringTable.GetString(118432)) Then
            SelfHolder402.Apply(SingletonHolder456.GetTarget(SingletonHolder455.GetInstance()), a)
        End If
        ' These keys are separate from those used in UpdateGeometry, so one settings kind can
        ' drive gates in both methods at once.
        If KeyMatcher.Contains(ObjectKindResolver.GetKind(p1), StringTable.GetString(118436)) Or KeyMatcher.Contains(ObjectKindResolver.GetKind(p1), StringTable.GetString(118457)) Or KeyMatcher.Contains(ObjectKindResolver.GetKind(p1), StringTable.GetString(118450)) Then
            SelfHolder403.Apply(SingletonHolder456.GetTarget(SingletonHolder455.GetInstance()), a)
        End If
        If KeyMatcher.Contains(ObjectKindResolver.GetKind(p1), StringTable.GetString(118455)) Or KeyMatcher.Contains(ObjectKindResolver.GetKind(p1), StringTable.GetString(118408)) Or KeyMatcher.Contains(ObjectKindResolver.GetKind(p1), StringTable.GetString(118413)) Then
            SelfHolder404.Apply(SingletonHolder456.GetTarget(SingletonHolder455.GetInstance()), a)
        End If
        If KeyMatcher.Contains(ObjectKindResolver.GetKind(p1), StringTable.GetString(118406)) Or KeyMatcher.Contains(ObjectKindResolver.GetKind(p1), StringTable.GetString(118427)) Or KeyMatcher.Contains(ObjectKindResolver.GetKind(p1), StringTable.GetString(118428)) Then
            SelfHolder405.Apply(SingletonHolder456.GetTarget(SingletonHolder455.GetInstance()), a)
        End If
        If KeyMatcher.Contains(ObjectKindResolver.GetKind(p1), StringTable.GetString(118417)) Then
            SelfHolder406.Apply(SingletonHolder456.GetTarget(SingletonHolder455.GetInstance()), a)
        End If

        If KeyMatcher.Contains(ObjectKindResolver.GetKind(p1), StringTable.GetString(118505)) Or KeyMatcher.Contains(ObjectKindResolver.GetKind(p1), StringTable.GetString(118499)) Or KeyMatcher.Contains(ObjectKindResolver.GetKind(p1), StringTable.GetString(118501)) Then
            SelfHolder407.Apply(SingletonHolder456.GetTarget(SingletonHolder455.GetInstance()), a)
        End If
        ' This gate and the next take seven keys each, the largest sets tested in the file.
        If KeyMatcher.Contains(ObjectKindResolver.GetKind(p1), StringTable.GetString(118527)) Or KeyMatcher.Contains(ObjectKindResolver.GetKind(p1), StringTable.GetString(118516)) Or KeyMatcher.Contains(ObjectKindResolver.GetKind(p1), StringTable.GetString(118472)) Or KeyMatcher.Contains(ObjectKindResolver.GetKind(p1), StringTable.GetString(118476)) Or KeyMatcher.Contains(ObjectKindResolver.GetKind(p1), StringTable.GetString(118489)) Or KeyMatcher.Contains(ObjectKindResolver.GetKind(p1), StringTable.GetString(118314)) Or KeyMatcher.Contains(ObjectKindResolver.GetKind(p1), StringTable.GetString(118319)) Then
            SelfHolder408.Apply(SingletonHolder456.GetTarget(SingletonHolder455.GetInstance()), a)
        End If
        If KeyMatcher.Contains(ObjectKindResolver.GetKind(p1), StringTable.GetString(118304)) Or KeyMatcher.Contains(ObjectKindResolver.GetKind(p1), StringTable.GetString(118329)) Or KeyMatcher.Contains(ObjectKindResolver.GetKind(p1), StringTable.GetString(118333)) Or KeyMatcher.Contains(ObjectKindResolver.GetKind(p1), StringTable.GetString(118321)) Or KeyMatcher.Contains(ObjectKindResolver.GetKind(p1), StringTable.GetString(118274)) Or KeyMatcher.Contains(ObjectKindResolver.GetKind(p1), StringTable.GetString(118303)) Or KeyMatcher.Contains(ObjectKindResolver.GetKind(p1), StringTable.GetString(118288)) Then
            SelfHolder409.Apply(SingletonHolder456.GetTarget(SingletonHolder455.GetInstance()), a)
        End If
        ' The remaining gates each test a single key and run in source order. SelfHolder410
        ' through SelfHolder415 therefore act after any earlier Apply calls in this method.
        If KeyMatcher.Contains(ObjectKindResolver.GetKind(p1), StringTable.GetString(118293)) Then
            SelfHolder410.Apply(SingletonHolder456.GetTarget(SingletonHolder455.GetInstance()), a)
        End If
        If KeyMatcher.Contains(ObjectKindResolver.GetKind(p1), StringTable.GetString(118382)) Then
            SelfHolder411.Apply(SingletonHolder456.GetTarget(SingletonHolder455.GetInstance()), a)
        End If
        If KeyMatcher.Contains(ObjectKindResolver.GetKind(p1), StringTable.GetString(118371)) Then
            SelfHolder412.Apply(SingletonHolder456.GetTarget(SingletonHolder455.GetInstance()), a)
        End If
        If KeyMatcher.Contains(ObjectKindResolver.GetKind(p1), StringTable.GetString(118372)) Then
            SelfHolder413.Apply(SingletonHolder456.GetTarget(SingletonHolder455.GetInstance()), a)
        End If
        If KeyMatcher.Contains(ObjectKindResolver.GetKind(p1), StringTable.GetString(118393)) Then
            SelfHolder414.Apply(SingletonHolder456.GetTarget(SingletonHolder455.GetInstance()), a)
        End If
        If KeyMatcher.Contains(ObjectKindResolver.GetKind(p1), StringTable.GetString(118386)) Then
            SelfHolder415.Apply(SingletonHolder456.GetTarget(SingletonHolder455.GetInstance()), a)
        End If
        ' Returns the same table-derived flag as UpdateGeometry, whatever the gates did.
        Return DataTables.GetInt(2) <> 0
    End Function

#End Region


End Class
