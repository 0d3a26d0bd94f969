' Builds this Insert's solid bodies from the foot body of the current last. It chooses or converts
' a foot SubD, shifts in Z the vertices that lie inside a thickened copy of the last's first
' surface, and offsets the result into a shell body, with a bounding-box test choosing the offset
' side. It then combines the shell with the insert's upper body into a leg Brep. Several steps run
' Rhino script commands and read the result back as the newest document object, so those objects
' must be added in the order shown, and they are deleted once read. Results pass through setters
' on the last (foot, shell and top bodies) and on this Insert (stitched, offset and upper bodies,
' leg Brep and Brep list), and later steps read them back. An invalid Boolean result shows a
' message and returns early; with an extra offset, two more operations on leg and shell add Breps
' to the list, and selected curves become extrusions combined with the leg.
Imports Rhino
Imports Rhino.Geometry
Imports Rhino.DocObjects

Partial Public Class Insert

    ''' <summary>
    ''' Table values are returned and converted to Boolean by the return type; every early exit
    ''' after a failed validity check returns the same entry. OffsetDistance sets how far matched
    ''' vertices move and how far the shell is offset, and comparing it with table values picks the
    ''' sign and the branch throughout.
    ''' </summary>
    Public Function DesignBodySubDFullLengthNonShell(ByVal doc As RhinoDoc, OffsetDistance As Double, MakeOrthoticFromComponentBody As Boolean) As Boolean 'Design body
        ' sel is the current last, fetched through the shared singleton instance. Values set on it
        ' early, such as the shell body, are what later steps read back through sel.
        Dim sel As Last = SingletonHolder456.GetLast(SingletonHolder455.GetInstance())

        Dim FootBodySubD As SubD
        ' The foot body comes from one of four readers, chosen by the last's classifier result and
        ' its flag. When MakeOrthoticFromComponentBody does not match the table value, it is
        ' instead the application's component body converted to a SubD.
        If MakeOrthoticFromComponentBody = DataTables.GetInt(0) Then
            If CurveClassifier.Check(sel) = DataTables.GetInt(0) Then
                If FlagSettingsReader.GetFlag(sel) = DataTables.GetInt(0) Then
                    FootBodySubD = FootBodyReaderA.Read(sel)
                Else
                    FootBodySubD = FootBodyReaderB.Read(sel)
                End If
            Else
                If FlagSettingsReader.GetFlag(sel) = DataTables.GetInt(0) Then
                    FootBodySubD = FootBodyReaderC.Read(sel)
                Else
                    FootBodySubD = FootBodyReaderD.Read(sel)
                End If
            End If
        Else
            FootBodySubD = SubDConverter.Convert(SingletonHolder535.GetComponentBody(SingletonHolder455.GetInstance()))
        End If


        Dim FootBodyBrep As Brep = SubDBrepConverter.ToBrep(FootBodySubD)

        ' TempFootSubD receives the vertex edits below. FootBodySubD is what is later stored on
        ' the last and duplicated again for the extra-offset pass.
        Dim TempFootSubD As SubD = TryCast(GeometryDuplicator.Duplicate(FootBodySubD), SubD)

        ' VB compares left to right, so the Boolean result of OffsetDistance < table value is
        ' itself compared with another table value. The same pattern gates the second vertex pass
        ' and several checks further down.
        If OffsetDistance < DataTables.GetDouble(13) = DataTables.GetInt(0) Then
            Dim tempsrf As Surface = FaceExtractor.GetFace(BrepAccess.GetFaces(LastBrepReader.GetBrep(sel)), DataTables.GetInt(0))
            ' The first face of the last's Brep is extended on four iso sides by the last's scale
            ' times a table factor. This way the containment volume built from it also covers
            ' points lying just beyond the original surface edges.
            tempsrf = IsoCurveFactory.Extend(tempsrf, CType(DataTables.GetInt(5), IsoStatus), SingletonHolder468.GetScale(sel) * DataTables.GetDouble(33), DataTables.GetInt(0))
            tempsrf = IsoCurveFactory.Extend(tempsrf, CType(DataTables.GetInt(7), IsoStatus), SingletonHolder468.GetScale(sel) * DataTables.GetDouble(33), DataTables.GetInt(0))
            tempsrf = IsoCurveFactory.Extend(tempsrf, CType(DataTables.GetInt(6), IsoStatus), SingletonHolder468.GetScale(sel) * DataTables.GetDouble(33), DataTables.GetInt(0))
            tempsrf = IsoCurveFactory.Extend(tempsrf, CType(DataTables.GetInt(1), IsoStatus), SingletonHolder468.GetScale(sel) * DataTables.GetDouble(33), DataTables.GetInt(0))

            Dim tempbrep As Brep
            ' Offsetting the extended face by the scaled table distance gives tempbrep, which
            ' serves only as the volume for the point-containment test below.
            tempbrep = SurfaceOffsetter.Offset(BrepFaceIndexer.GetFace(BrepFaceListReader.GetFaces(BrepSelector2.ToBrep(tempsrf)), DataTables.GetInt(0)), SingletonHolder468.GetScale(sel) * DataTables.GetDouble(10), DataTables.GetDouble(10), DataTables.GetInt(2), DataTables.GetInt(2))
            Dim templist As List(Of Integer)
            templist = IntegerListFactory.Create()

            ' Indices run from the table start through the vertex count inclusive. Find can give
            ' Nothing for an index with no vertex, and the null check skips it. Each index whose
            ' point lies inside tempbrep, within the scaled tolerance, is recorded.
            For i = DataTables.GetInt(0) To SubDVertexCountReader.GetCount(SubDVertexAccess.GetVertices(TempFootSubD)) Step DataTables.GetInt(2)
                Dim tempVertex As SubDVertex = SubDVertexFinder.Find(SubDVertexAccess.GetVertices(TempFootSubD), i)
                If tempVertex IsNot Nothing Then
                    Dim TempPt As Point3d = SubDVertexPointReader.GetPoint(tempVertex)

                    If PointContainment.IsInside(tempbrep, TempPt, SingletonHolder468.GetScale(sel) * DataTables.GetDouble(10), DataTables.GetInt(0)) Then
                        IntegerListAdder.Add(templist, i)
                    End If
                End If
            Next

            ' The inner scan over templist matches each index at most once, because every index
            ' was added once. Each recorded vertex is therefore moved exactly once, though the
            ' work grows with vertex count times list length.
            For j = DataTables.GetInt(0) To SubDVertexCountReader.GetCount(SubDVertexAccess.GetVertices(TempFootSubD)) Step DataTables.GetInt(2)

                For Each templistitem In templist
                    If j = templistitem Then
                        Dim tempvert As SubDVertex = SubDVertexFinder.Find(SubDVertexAccess.GetVertices(TempFootSubD), j)

                        Dim TempPoint As Point3d = SubDVertexPointReader.GetPoint(tempvert)

                        ' Only Z changes. With OffsetDistance 2, table factor f and a vertex at Z
                        ' 10, the new Z is 10 − 2f, while X and Y keep their values.
                        Dim newpt As New Point3d(PointXReader2.GetX(TempPoint), PointYReader2.GetY(TempPoint), CoordinateZ.GetZ(TempPoint) - OffsetDistance * DataTables.GetDouble(42))
                        SubDVertexMover.SetPoint(tempvert, newpt, DataTables.GetInt(2))
                    End If
                Next
            Next

            ' The SubD is refreshed once after all the moves rather than per vertex, so the
            ' offsets and bounding boxes taken from TempFootSubD below work on the edited
            ' positions.
            SubDUpdater.Update(TempFootSubD, DataTables.GetInt(0))
        End If

        ' The foot body stored on the last is taken from FootBodySubD, not from the edited
        ' TempFootSubD.
        BodySetter.SetFootBody(sel, TryCast(GeometryDuplicator.Duplicate(FootBodySubD), SubD))


        ' This second pass repeats the containment test against the last's own body, which is read
        ' from sel on every call. It shifts matched vertices by OffsetDistance without the table
        ' factor: a vertex at Z 10 with OffsetDistance 2 ends at Z 8.
        If OffsetDistance < DataTables.GetDouble(13) = DataTables.GetInt(0) Then
            Dim tempsrf As Surface = FaceExtractor.GetFace(BrepAccess.GetFaces(LastBrepReader.GetBrep(sel)), DataTables.GetInt(0))
            tempsrf = IsoCurveFactory.Extend(tempsrf, CType(DataTables.GetInt(5), IsoStatus), SingletonHolder468.GetScale(sel) * DataTables.GetDouble(33), DataTables.GetInt(0))
            tempsrf = IsoCurveFactory.Extend(tempsrf, CType(DataTables.GetInt(7), IsoStatus), SingletonHolder468.GetScale(sel) * DataTables.GetDouble(33), DataTables.GetInt(0))
            tempsrf = IsoCurveFactory.Extend(tempsrf, CType(DataTables.GetInt(6), IsoStatus), SingletonHolder468.GetScale(sel) * DataTables.GetDouble(33), DataTables.GetInt(0))
            tempsrf = IsoCurveFactory.Extend(tempsrf, CType(DataTables.GetInt(1), IsoStatus), SingletonHolder468.GetScale(sel) * DataTables.GetDouble(33), DataTables.GetInt(0))

            Dim tempbrep As Brep
            tempbrep = SurfaceOffsetter.Offset(BrepFaceIndexer.GetFace(BrepFaceListReader.GetFaces(BrepSelector2.ToBrep(tempsrf)), DataTables.GetInt(0)), SingletonHolder468.GetScale(sel) * DataTables.GetDouble(10), DataTables.GetDouble(10), DataTables.GetInt(2), DataTables.GetInt(2))
            Dim templist As List(Of Integer)
            templist = IntegerListFactory.Create()

            For i = DataTables.GetInt(0) To SubDVertexCountReader.GetCount(SubDVertexAccess.GetVertices(LastBodyReader.GetBody(sel))) Step DataTables.GetInt(2)
                Dim tempVertex As SubDVertex = SubDVertexFinder.Find(SubDVertexAccess.GetVertices(LastBodyReader.GetBody(sel)), i)
                If tempVertex IsNot Nothing Then
                    Dim TempPt As Point3d = SubDVertexPointReader.GetPoint(tempVertex)

                    If PointContainment.IsInside(tempbrep, TempPt, SingletonHolder468.GetScale(sel) * DataTables.GetDouble(10), DataTables.GetInt(0)) Then
                        IntegerListAdder.Add(templist, i)
                    End If
                End If
            Next

            For j = DataTables.GetInt(0) To SubDVertexCountReader.GetCount(SubDVertexAccess.GetVertices(LastBodyReader.GetBody(sel))) Step DataTables.GetInt(2)

                For Each templistitem In templist
                    If j = templistitem Then
                        Dim tempvert As SubDVertex = SubDVertexFinder.Find(SubDVertexAccess.GetVertices(LastBodyReader.GetBody(sel)), j)

                        Dim TempPoint As Point3d = SubDVertexPointReader.GetPoint(tempvert)

                        Dim newpt As New Point3d(PointXReader2.GetX(TempPoint), PointYReader2.GetY(TempPoint), CoordinateZ.GetZ(TempPoint) - OffsetDistance)
                        SubDVertexMover.SetPoint(tempvert, newpt, DataTables.GetInt(2))
                    End If
                Next
            Next

            SubDUpdater.Update(LastBodyReader.GetBody(sel), DataTables.GetInt(0))
        End If

        ' The shell body is an offset of the edited foot copy. Whether OffsetDistance is above or
        ' below the table value decides which sign is tried first. If the shell's bounding-box
        ' center X lands on the wrong side of the foot copy's center X, the offset is redone with
        ' the other sign: trying −d with foot center X 50 and shell center X 52 leads to a redo
        ' with +d. Equality gives a plain duplicate.
        If OffsetDistance > DataTables.GetDouble(13) Then
            ShellBodySetter.SetShellBody(sel, SubDOffsetter.Offset(TempFootSubD, -OffsetDistance, DataTables.GetInt(2)))
            If PointXReader2.GetX(BoundingBoxCurveReader.GetCenter(BoundingBoxFactory.GetBoundingBox(ShellBodyReader.GetShellBody(sel), DataTables.GetInt(2)))) > PointXReader2.GetX(BoundingBoxCurveReader.GetCenter(BoundingBoxFactory.GetBoundingBox(TempFootSubD, DataTables.GetInt(2)))) Then
                ShellBodySetter.SetShellBody(sel, SubDOffsetter.Offset(TempFootSubD, OffsetDistance, DataTables.GetInt(2)))
            End If
        ElseIf OffsetDistance < DataTables.GetDouble(13) Then
            ShellBodySetter.SetShellBody(sel, SubDOffsetter.Offset(TempFootSubD, OffsetDistance, DataTables.GetInt(2)))
            If PointXReader2.GetX(BoundingBoxCurveReader.GetCenter(BoundingBoxFactory.GetBoundingBox(ShellBodyReader.GetShellBody(sel), DataTables.GetInt(2)))) < PointXReader2.GetX(BoundingBoxCurveReader.GetCenter(BoundingBoxFactory.GetBoundingBox(TempFootSubD, DataTables.GetInt(2)))) Then
                ShellBodySetter.SetShellBody(sel, SubDOffsetter.Offset(TempFootSubD, -OffsetDistance, DataTables.GetInt(2)))
            End If
        Else
            ShellBodySetter.SetShellBody(sel, GeometryDuplicator.Duplicate(TempFootSubD))
        End If

        Dim player As Guid
        Dim utensillayer As Guid
        Dim utensil As Curve

        ' The copied attributes are changed by a late-bound call whose member name and argument
        ' come from the string table. The insert body is then added with them, and the same
        ' attribute object is changed again below before the curve is re-added.
        Dim object_attributes As Object = AttributeCopier.Copy(SingletonHolder476.GetAttributes(SingletonHolder455.GetInstance()))
        Dim userStringArgs As Object() = New Object(DataTables.GetInt(2) - 1) {}
        userStringArgs(DataTables.GetInt(0)) = StringTable.GetString(87351)
        ComCommandInvoker.Invoke(object_attributes, Nothing, StringTable.GetString(87358), userStringArgs, Nothing, Nothing)
        ' player holds the id of the insert body added to the document. That object is deleted
        ' again after the stitched body has been read.
        player = SubDObjectAdder.AddSubD(DocumentAccess2.GetObjects(doc), InsertBodyReader.GetBody(Me), object_attributes)

        Dim tempbool As Boolean
        ' The script is expected to leave its result as the newest document object. The next lines
        ' read that object by id as a curve and then delete it, so any object added in between
        ' would be picked up instead.
        tempbool = CommandPrompt2.RunScript(StringTable.GetString(87301), DataTables.GetInt(2))


        utensillayer = ObjectIdGetter.GetId(DocumentObjectLookup.GetMostRecentObject(DocumentAccess2.GetObjects(doc)))

        utensil = TryCast(DimensionCaster.GetGeometry(DimensionFactory2.FindId(DocumentAccess2.GetObjects(doc), utensillayer)), Curve)
        ObjectAddOperator.Delete(DocumentAccess2.GetObjects(doc), utensillayer, DataTables.GetInt(2))

        Dim userStringArgs2 As Object() = New Object(DataTables.GetInt(2) - 1) {}
        userStringArgs2(DataTables.GetInt(0)) = StringTable.GetString(87215)
        ComCommandInvoker.Invoke(object_attributes, Nothing, StringTable.GetString(87386), userStringArgs2, Nothing, Nothing)
        ' The curve is added back with the attributes as changed by the second late-bound call.
        ' From here on, utensillayer holds the id of this new object.
        utensillayer = ObjectFactory.AddCurve(DocumentAccess2.GetObjects(doc), utensil, object_attributes)


        Dim stitchedfootsubdlayer As Guid

        Dim tempinteger As Double
        ' Despite its name, tempinteger is a Double: the last's scale times a table factor. It is
        ' turned into text and placed between two string-table pieces to form the script command.
        tempinteger = SingletonHolder468.GetScale(sel) * DataTables.GetDouble(14)
        tempbool = CommandPrompt2.RunScript(TextFormatter2.Concat(StringTable.GetString(87189), TextFormatter.ToText(tempinteger), StringTable.GetString(87101)), DataTables.GetInt(2))

        ' The newest object after the script is taken as a SubD and stored as this Insert's
        ' stitched body. The three temporary objects (stitched result, re-added curve and insert
        ' body) are then removed from the document.
        stitchedfootsubdlayer = ObjectIdGetter.GetId(DocumentObjectLookup.GetMostRecentObject(DocumentAccess2.GetObjects(doc)))
        StitchedBodySetter.SetStitchedBody(Me, TryCast(DimensionCaster.GetGeometry(DimensionFactory2.FindId(DocumentAccess2.GetObjects(doc), stitchedfootsubdlayer)), SubD))

        ObjectAddOperator.Delete(DocumentAccess2.GetObjects(doc), stitchedfootsubdlayer, DataTables.GetInt(2))
        ObjectAddOperator.Delete(DocumentAccess2.GetObjects(doc), utensillayer, DataTables.GetInt(2))
        ObjectAddOperator.Delete(DocumentAccess2.GetObjects(doc), player, DataTables.GetInt(2))

        ' VB's And does not short-circuit, so both the height-offset comparison and the flag are
        ' evaluated. The offset body is offset by the negated height offset. A comparison of its
        ' center Z with the upper body's center Z then picks the sign of the upper Brep offset,
        ' whose size is last thickness plus profile thickness plus a table value.
        If HeightOffsetReader.GetHeightOffset(Me) = DataTables.GetDouble(13) = DataTables.GetInt(0) And InsertFlagReader.GetFlag(Me) Then
            OffsetBodySetter.SetOffsetBody(Me, SubDOffsetter.Offset(OffsetBodyReader.GetOffsetBody(Me), -HeightOffsetReader.GetHeightOffset(Me), DataTables.GetInt(0)))
            ' With last thickness 3, profile thickness 2 and table value c, an upper body whose
            ' center Z is below the offset body's is offset by −(5 + c); otherwise it is offset by
            ' +(5 + c).
            If CoordinateZ.GetZ(BoundingBoxCurveReader.GetCenter(BoundingBoxFactory.GetBoundingBox(UpperBodyReader.GetUpperBody(Me), DataTables.GetInt(2)))) < CoordinateZ.GetZ(BoundingBoxCurveReader.GetCenter(BoundingBoxFactory.GetBoundingBox(OffsetBodyReader.GetOffsetBody(Me), DataTables.GetInt(2)))) Then
                UpperBrepSetter.SetUpperBrep(Me, SubDBrepConverter.ToBrep(SubDOffsetter.Offset(UpperBodyReader.GetUpperBody(Me), -(LastThicknessReader.GetThickness(sel) + ProfileSource.GetThickness(Me) + DataTables.GetDouble(0)), DataTables.GetInt(2))))
            Else
                ' In this case the offset body is also rebuilt from the insert body with the
                ' positive height offset, replacing the negated offset made just above.
                OffsetBodySetter.SetOffsetBody(Me, SubDOffsetter.Offset(InsertBodyReader.GetBody(Me), HeightOffsetReader.GetHeightOffset(Me), DataTables.GetInt(0)))
                UpperBrepSetter.SetUpperBrep(Me, SubDBrepConverter.ToBrep(SubDOffsetter.Offset(UpperBodyReader.GetUpperBody(Me), LastThicknessReader.GetThickness(sel) + ProfileSource.GetThickness(Me) + DataTables.GetDouble(0), DataTables.GetInt(2))))
            End If
        Else
            ' Otherwise the offset body is offset by a table distance, and the same center-Z
            ' comparison picks the sign of the upper Brep offset. Either branch also replaces the
            ' offset body with a duplicate of itself.
            OffsetBodySetter.SetOffsetBody(Me, SubDOffsetter.Offset(OffsetBodyReader.GetOffsetBody(Me), DataTables.GetDouble(27), DataTables.GetInt(0)))
            If CoordinateZ.GetZ(BoundingBoxCurveReader.GetCenter(BoundingBoxFactory.GetBoundingBox(UpperBodyReader.GetUpperBody(Me), DataTables.GetInt(2)))) < CoordinateZ.GetZ(BoundingBoxCurveReader.GetCenter(BoundingBoxFactory.GetBoundingBox(OffsetBodyReader.GetOffsetBody(Me), DataTables.GetInt(2)))) Then
                OffsetBodySetter.SetOffsetBody(Me, GeometryDuplicator.Duplicate(OffsetBodyReader.GetOffsetBody(Me)))
                UpperBrepSetter.SetUpperBrep(Me, SubDBrepConverter.ToBrep(SubDOffsetter.Offset(UpperBodyReader.GetUpperBody(Me), -(LastThicknessReader.GetThickness(sel) + ProfileSource.GetThickness(Me) + DataTables.GetDouble(0)), DataTables.GetInt(2))))
            Else
                OffsetBodySetter.SetOffsetBody(Me, GeometryDuplicator.Duplicate(OffsetBodyReader.GetOffsetBody(Me)))
                UpperBrepSetter.SetUpperBrep(Me, SubDBrepConverter.ToBrep(SubDOffsetter.Offset(UpperBodyReader.GetUpperBody(Me), LastThicknessReader.GetThickness(sel) + ProfileSource.GetThickness(Me) + DataTables.GetDouble(0), DataTables.GetInt(2))))
            End If
        End If

        ' The leg Brep combines the shell body, converted to a Brep, with the upper Brep set just
        ' above. It therefore depends on both the shell step and the height-offset step having
        ' run.
        Dim LegBrep As Brep = BrepBoolean.Combine(doc, SubDBrepConverter.ToBrep(ShellBodyReader.GetShellBody(sel)), UpperBrepReader.GetUpperBrep(Me))

        ' Depending on how OffsetDistance compares with another table value, either the unedited
        ' foot body is combined in as well, or the leg is a duplicate of the first combined
        ' result.
        If OffsetDistance < DataTables.GetDouble(28) = DataTables.GetInt(0) Then
            LegBrepSetter.SetLegBrep(Me, BrepBoolean.Combine(doc, LegBrep, SubDBrepConverter.ToBrep(FootBodySubD)))
        Else
            LegBrepSetter.SetLegBrep(Me, ShellHolder013.Duplicate(LegBrep))
        End If


        ' An invalid leg stops the method with a message and the shared failure return. Only a
        ' valid leg starts a fresh Brep list, which the later steps append to.
        If BrepValidityChecker.IsValid(LegBrepReader.GetLegBrep(Me)) = DataTables.GetInt(0) Then
            SingletonHolder478.ShowMessage(StringTable.GetString(87054), CType(DataTables.GetInt(0), MsgBoxStyle), StringTable.GetString(87132))
            Return DataTables.GetInt(0)
        Else
            BrepListSetter.SetBrepList(Me, BrepListFactory.Create())
        End If

        ' Both operands are evaluated here as well. The offset body is rebuilt from the insert
        ' body, with the sign of the height offset chosen by the center-Z comparison. The upper
        ' body combined with the shell is appended to the Brep list before its validity is
        ' checked.
        If HeightOffsetReader.GetHeightOffset(Me) = DataTables.GetDouble(13) = DataTables.GetInt(0) And InsertFlagReader.GetFlag(Me) = DataTables.GetInt(0) Then
            OffsetBodySetter.SetOffsetBody(Me, SubDOffsetter.Offset(OffsetBodyReader.GetOffsetBody(Me), -HeightOffsetReader.GetHeightOffset(Me), DataTables.GetInt(0)))

            If CoordinateZ.GetZ(BoundingBoxCurveReader.GetCenter(BoundingBoxFactory.GetBoundingBox(UpperBodyReader.GetUpperBody(Me), DataTables.GetInt(2)))) < CoordinateZ.GetZ(BoundingBoxCurveReader.GetCenter(BoundingBoxFactory.GetBoundingBox(OffsetBodyReader.GetOffsetBody(Me), DataTables.GetInt(2)))) Then
                OffsetBodySetter.SetOffsetBody(Me, SubDOffsetter.Offset(InsertBodyReader.GetBody(Me), -HeightOffsetReader.GetHeightOffset(Me), DataTables.GetInt(2)))
            Else
                OffsetBodySetter.SetOffsetBody(Me, SubDOffsetter.Offset(InsertBodyReader.GetBody(Me), HeightOffsetReader.GetHeightOffset(Me), DataTables.GetInt(2)))
            End If

            Dim tempbrep As Brep = BrepBoolean.Combine(doc, SubDBrepConverter.ToBrep(UpperBodyReader.GetUpperBody(Me)), SubDBrepConverter.ToBrep(ShellBodyReader.GetShellBody(sel)))
            BrepListAdder.Add(BrepListReader.GetBrepList(Me), tempbrep)

            If BrepValidityChecker.IsValid(tempbrep) = DataTables.GetInt(0) Then
                SingletonHolder478.ShowMessage(StringTable.GetString(86952), CType(DataTables.GetInt(0), MsgBoxStyle), StringTable.GetString(87132))
                Return DataTables.GetInt(0)
            End If
        End If

        ' When the extra offset exceeds the table value, the foot copy is rebuilt from the
        ' unedited FootBodySubD. The vertex shift is then repeated with the extra offset added,
        ' using the same extended-surface containment volume.
        If ExtraOffsetReader.GetExtraOffset(Me) > DataTables.GetDouble(13) Then


            TempFootSubD = TryCast(GeometryDuplicator.Duplicate(FootBodySubD), SubD)

            Dim srf As Surface = FaceExtractor.GetFace(BrepAccess.GetFaces(LastBrepReader.GetBrep(sel)), DataTables.GetInt(0))
            srf = IsoCurveFactory.Extend(srf, CType(DataTables.GetInt(5), IsoStatus), SingletonHolder468.GetScale(sel) * DataTables.GetDouble(33), DataTables.GetInt(0))
            srf = IsoCurveFactory.Extend(srf, CType(DataTables.GetInt(7), IsoStatus), SingletonHolder468.GetScale(sel) * DataTables.GetDouble(33), DataTables.GetInt(0))
            srf = IsoCurveFactory.Extend(srf, CType(DataTables.GetInt(6), IsoStatus), SingletonHolder468.GetScale(sel) * DataTables.GetDouble(33), DataTables.GetInt(0))
            srf = IsoCurveFactory.Extend(srf, CType(DataTables.GetInt(1), IsoStatus), SingletonHolder468.GetScale(sel) * DataTables.GetDouble(33), DataTables.GetInt(0))

            Dim prev As Brep
            prev = SurfaceOffsetter.Offset(BrepFaceIndexer.GetFace(BrepFaceListReader.GetFaces(BrepSelector2.ToBrep(srf)), DataTables.GetInt(0)), SingletonHolder468.GetScale(sel) * DataTables.GetDouble(10), DataTables.GetDouble(10), DataTables.GetInt(2), DataTables.GetInt(2))
            Dim templist As List(Of Integer)
            templist = IntegerListFactory.Create()

            For i = DataTables.GetInt(0) To SubDVertexCountReader.GetCount(SubDVertexAccess.GetVertices(TempFootSubD)) Step DataTables.GetInt(2)
                Dim tempVertex As SubDVertex = SubDVertexFinder.Find(SubDVertexAccess.GetVertices(TempFootSubD), i)
                If tempVertex IsNot Nothing Then
                    Dim TempPt As Point3d = SubDVertexPointReader.GetPoint(tempVertex)

                    If PointContainment.IsInside(prev, TempPt, SingletonHolder468.GetScale(sel) * DataTables.GetDouble(10), DataTables.GetInt(0)) Then
                        IntegerListAdder.Add(templist, i)
                    End If
                End If
            Next

            For j = DataTables.GetInt(0) To SubDVertexCountReader.GetCount(SubDVertexAccess.GetVertices(TempFootSubD)) Step DataTables.GetInt(2)

                For Each templistitem In templist
                    If j = templistitem Then
                        Dim tempvert As SubDVertex = SubDVertexFinder.Find(SubDVertexAccess.GetVertices(TempFootSubD), j)

                        Dim TempPoint As Point3d = SubDVertexPointReader.GetPoint(tempvert)

                        ' Both offsets are scaled by the same table factor f: with OffsetDistance
                        ' 2 and extra offset 1, a vertex at Z 10 moves to 10 − 2f − f.
                        Dim newpt As New Point3d(PointXReader2.GetX(TempPoint), PointYReader2.GetY(TempPoint), CoordinateZ.GetZ(TempPoint) - OffsetDistance * DataTables.GetDouble(42) - (ExtraOffsetReader.GetExtraOffset(Me) * DataTables.GetDouble(42)))
                        SubDVertexMover.SetPoint(tempvert, newpt, DataTables.GetInt(2))
                    End If
                Next
            Next
            SubDUpdater.Update(TempFootSubD, DataTables.GetInt(0))


            ' The shell is redone with the combined distance, and the same center-X test flips the
            ' sign when needed. The leg Brep built earlier still contains the previous shell,
            ' while the operations below pair the leg with this new shell.
            ShellBodySetter.SetShellBody(sel, SubDOffsetter.Offset(TempFootSubD, -OffsetDistance - ExtraOffsetReader.GetExtraOffset(Me), DataTables.GetInt(2)))
            If PointXReader2.GetX(BoundingBoxCurveReader.GetCenter(BoundingBoxFactory.GetBoundingBox(ShellBodyReader.GetShellBody(sel), DataTables.GetInt(2)))) > PointXReader2.GetX(BoundingBoxCurveReader.GetCenter(BoundingBoxFactory.GetBoundingBox(TempFootSubD, DataTables.GetInt(2)))) Then
                ShellBodySetter.SetShellBody(sel, SubDOffsetter.Offset(TempFootSubD, OffsetDistance + ExtraOffsetReader.GetExtraOffset(Me), DataTables.GetInt(2)))
            End If

            ' The top body on the last uses OffsetDistance alone, with the same center-X sign
            ' check. Depending on the table comparison, it may instead be a duplicate of the
            ' edited foot copy.
            If OffsetDistance = DataTables.GetDouble(13) = DataTables.GetInt(0) Then
                TopBodySetter.SetTopBody(sel, SubDOffsetter.Offset(TempFootSubD, -OffsetDistance, DataTables.GetInt(2)))
                If PointXReader2.GetX(BoundingBoxCurveReader.GetCenter(BoundingBoxFactory.GetBoundingBox(TopBodyReader.GetTopBody(sel), DataTables.GetInt(2)))) > PointXReader2.GetX(BoundingBoxCurveReader.GetCenter(BoundingBoxFactory.GetBoundingBox(TempFootSubD, DataTables.GetInt(2)))) Then
                    TopBodySetter.SetTopBody(sel, SubDOffsetter.Offset(TempFootSubD, OffsetDistance, DataTables.GetInt(2)))
                End If
            Else
                TopBodySetter.SetTopBody(sel, GeometryDuplicator.Duplicate(TempFootSubD))
            End If


            Dim tempbrep As Brep()
            Dim firstbrep As Brep = Nothing
            ' FirstBrepOperation takes the leg and the new shell as a Brep, with a table
            ' tolerance, and only the first element of its result is kept.
            tempbrep = FirstBrepOperation.Run(LegBrepReader.GetLegBrep(Me), SubDBrepConverter.ToBrep(ShellBodyReader.GetShellBody(sel)), DataTables.GetDouble(16))

            If tempbrep Is Nothing Then
                ' When the operation returns Nothing and the application setting matches the
                ' string-table entry, a message is shown and both inputs are added to the
                ' document.
                If SingletonHolder574.Compare(SingletonHolder573.GetSetting(SingletonHolder455.GetInstance()), StringTable.GetString(86919), DataTables.GetInt(0)) = DataTables.GetInt(0) Then
                    SingletonHolder478.ShowMessage(StringTable.GetString(86936), CType(DataTables.GetInt(0), MsgBoxStyle), Nothing)
                    BrepAdder.Add(DocumentAccess2.GetObjects(doc), LegBrepReader.GetLegBrep(Me))
                    BrepAdder.Add(DocumentAccess2.GetObjects(doc), SubDBrepConverter.ToBrep(ShellBodyReader.GetShellBody(sel)))
                End If
            Else
                firstbrep = tempbrep(DataTables.GetInt(0))
            End If

            If BrepValidityChecker.IsValid(firstbrep) = DataTables.GetInt(0) Then
                SingletonHolder478.ShowMessage(StringTable.GetString(86978), CType(DataTables.GetInt(0), MsgBoxStyle), StringTable.GetString(87132))
                Return DataTables.GetInt(0)
            End If
            ' Each accepted result is appended to the Brep list after the leg checks and after any
            ' upper-and-shell Brep added earlier.
            BrepListAdder.Add(BrepListReader.GetBrepList(Me), firstbrep)


            Dim tempbrep1 As Brep()
            Dim secondbrep As Brep = Nothing
            ' SecondBrepOperation follows the same pattern as the first operation, with the same
            ' inputs and tolerance, and its own messages for a missing or invalid result.
            tempbrep1 = SecondBrepOperation.Run(LegBrepReader.GetLegBrep(Me), SubDBrepConverter.ToBrep(ShellBodyReader.GetShellBody(sel)), DataTables.GetDouble(16))

            If tempbrep1 Is Nothing Then
                If SingletonHolder574.Compare(SingletonHolder573.GetSetting(SingletonHolder455.GetInstance()), StringTable.GetString(86919), DataTables.GetInt(0)) = DataTables.GetInt(0) Then
                    SingletonHolder478.ShowMessage(StringTable.GetString(86798), CType(DataTables.GetInt(0), MsgBoxStyle), Nothing)
                    BrepAdder.Add(DocumentAccess2.GetObjects(doc), LegBrepReader.GetLegBrep(Me))
                    BrepAdder.Add(DocumentAccess2.GetObjects(doc), SubDBrepConverter.ToBrep(ShellBodyReader.GetShellBody(sel)))
                End If
            Else
                secondbrep = tempbrep1(DataTables.GetInt(0))
            End If

            If BrepValidityChecker.IsValid(secondbrep) = DataTables.GetInt(0) Then
                SingletonHolder478.ShowMessage(StringTable.GetString(86900), CType(DataTables.GetInt(0), MsgBoxStyle), StringTable.GetString(87132))
                Return DataTables.GetInt(0)
            End If
            BrepListAdder.Add(BrepListReader.GetBrepList(Me), secondbrep)

        End If

        ' The objects returned by the selection reader after this script runs are scanned. Only
        ' curves that pass the path check are used.
        tempbool = CommandPrompt2.RunScript(StringTable.GetString(86700), DataTables.GetInt(0))

        Dim UtensilObj As IEnumerable(Of RhinoObject) = ObjectSelectionReader.GetObjects(DocumentAccess2.GetObjects(doc), DataTables.GetInt(0), DataTables.GetInt(0))
        If UtensilObj IsNot Nothing Then

            Dim Geometrytemp As Rhino.Geometry.GeometryBase
            For Each Object_Found As RhinoObject In UtensilObj

                Geometrytemp = DimensionCaster.GetGeometry(Object_Found)

                If TypeOf (Geometrytemp) Is Rhino.Geometry.Curve Then

                    Dim utensilcurve As Curve = TryCast(Geometrytemp, Curve)


                    If GeometryChecks.IsValidPath(utensilcurve) Then

                        ' Each curve is projected to the reference plane and extruded from it by a
                        ' table height. The extrusion is then moved by a vector built from table
                        ' values before being combined with the leg Brep.
                        utensilcurve = CurveFactory.ProjectToPlane(utensilcurve, PlaneFactory2.GetPlane())

                        Dim UtensilPath As Curve = utensilcurve
                        Dim sweep As Extrusion = ExtrusionFactory.Create(UtensilPath, PlaneFactory2.GetPlane(), DataTables.GetDouble(52), DataTables.GetInt(2))


                        SurfaceSetter.Translate(sweep, New Vector3d(DataTables.GetDouble(13), DataTables.GetDouble(13), DataTables.GetDouble(51)))

                        Dim NegLeg As Brep = BrepBoolean.Combine(doc, LegBrepReader.GetLegBrep(Me), BrepSelector2.ToBrep(sweep))


                        ' Each combined result is appended to the Brep list, one entry per
                        ' accepted curve.
                        BrepListAdder.Add(BrepListReader.GetBrepList(Me), NegLeg)
                    End If
                End If
            Next


        End If

        ' The normal exit returns a different table entry from the early exits, converted to
        ' Boolean like the others.
        Return DataTables.GetInt(2)

    End Function
End Class
