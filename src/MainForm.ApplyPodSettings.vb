' Pushes values from imported geometry files and document settings into the last, insert and
' bottom models, then rebuilds the shape and redraws the view. ApplyPodSettings runs one fixed
' pipeline. It prepares the models and clamps the master last's sizes. Then, for each file
' argument whose gate passes, it resets the document, runs an import command, copies measured
' dimensions into a model by member name, and derives dependent values. Each import is followed by
' SelectImported on the same master objects, and later steps read values that earlier steps wrote
' into lastModel, so the blocks must stay in their current order. All shared state is reached
' through SingletonHolder455.GetInstance() and the DataTables and StringTable lookups.
Imports Rhino.Geometry

Partial Friend NotInheritable Class MainForm
    Inherits Form

    ''' <summary>
    ''' Each of primaryFile, secondaryFile, insertFile and bottomFile gates its own import block
    ''' through a CompareStrings test against the empty string. reusePrimary widens the secondary
    ''' blocks and chooses which file the secondary block imports. silent is passed to
    ''' CurveBuilder.Build and decides whether the closing message is shown.
    ''' </summary>
    Friend Shared Sub ApplyPodSettings(ByVal silent As Boolean, ByVal primaryFile As String, ByVal secondaryFile As String, ByVal bottomFile As String, ByVal insertFile As String, ByVal reusePrimary As Boolean)

        ' Sets the document's redraw state from the table entry 0 flag. The call near the end
        ' passes the entry 2 flag and then forces a redraw, so the two calls bracket every change
        ' made in between.
        DisplayRefresher.SetRedraw(SingletonHolder531.GetDocument(ShapeLookup.Lookup(SingletonHolder455.GetInstance())), DataTables.GetInt(0) <> 0)
        ' Every model and master object is fetched from the same instance returned by
        ' SingletonHolder455.GetInstance(). The model variables and their master counterparts are
        ' kept separately because imports act on the masters while dimensions are written to the
        ' models.
        Dim lastModel As Global.BrariRex.Last = SingletonHolder456.GetLast(SingletonHolder455.GetInstance())
        Dim insertModel As Global.BrariRex.Insert = SingletonHolder457.GetInsert(SingletonHolder455.GetInstance())
        Dim bottomModel As Global.BrariRex.Bottom = SingletonHolder535.GetBottom(SingletonHolder455.GetInstance())
        Dim footModel As Global.BrariRex.Foot = SingletonHolder479.GetFoot(SingletonHolder455.GetInstance())
        Dim masterLast As Global.BrariRex.Last = MasterLastReader.GetMasterLast(SingletonHolder455.GetInstance())
        Dim masterInsert As Global.BrariRex.Insert = MasterInsertReader.GetMasterInsert(SingletonHolder455.GetInstance())
        Dim masterBottom As Global.BrariRex.Bottom = MasterBottomReader.GetMasterBottom(SingletonHolder455.GetInstance())
        Dim masterFoot As Global.BrariRex.Foot = MasterFootReader.GetMasterFoot(SingletonHolder455.GetInstance())
        ' settings is read once here and reused below, but several later conditions fetch the
        ' settings again through SingletonHolder476 rather than using this variable.
        Dim settings As Global.BrariRex.DocumentSettings = SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())
        ' Prepares settings and the three models before any import. Each model is written and then
        ' refreshed, in that order, so the refresh sees the written data.
        SettingsApplier.Apply(settings, DataTables.GetInt(0) <> 0)
        SettingsUpdater.Update(settings, DataTables.GetInt(2) <> 0)
        SingletonHolder07.SetFlag(bottomModel, DataTables.GetInt(0) <> 0)
        EntityRemover.Remove(lastModel)
        EntityHider.Hide(lastModel)
        EntityMarker.Mark(lastModel)
        SingletonHolder504.Update(lastModel)
        SectionWriter.Write(insertModel)
        InsertRefresher.Refresh(insertModel)
        CurveWriter2.Write(bottomModel)
        BottomRefresher.Refresh(bottomModel)

        Dim buildOutline As Boolean
        Dim lx As Double
        ' Each axis is handled the same way. If the master last's size exceeds the table entry 28
        ' limit, the negative difference is passed to ObjectScaler.Scale for that axis only, with
        ' the entry 13 value for the other two axes, and the size is then set to the limit. For
        ' example, with a hypothetical limit of 100 and an X size of 120, lx is -20.
        If SizeXReader.GetSizeX(masterLast) > DataTables.GetDouble(28) Then
            lx = DataTables.GetDouble(28) - SizeXReader.GetSizeX(masterLast)
            ObjectScaler.Scale(masterLast, lx, SizeXReader.GetSizeX(masterLast), DataTables.GetDouble(13), SizeYReader.GetSizeY(masterLast), DataTables.GetDouble(13), SizeZReader.GetSizeZ(masterLast), DataTables.GetInt(2) <> 0)
            SizeXWriter.SetSizeX(masterLast, DataTables.GetDouble(28))
        ElseIf SizeXReader.GetSizeX(masterLast) = DataTables.GetDouble(13) Then
            SizeXWriter.SetSizeX(masterLast, DataTables.GetDouble(28))
        End If

        Dim ly As Double
        If SizeYReader.GetSizeY(masterLast) > DataTables.GetDouble(28) Then
            ly = DataTables.GetDouble(28) - SizeYReader.GetSizeY(masterLast)
            ObjectScaler.Scale(masterLast, DataTables.GetDouble(13), SizeXReader.GetSizeX(masterLast), ly, SizeYReader.GetSizeY(masterLast), DataTables.GetDouble(13), SizeZReader.GetSizeZ(masterLast), DataTables.GetInt(2) <> 0)
            SizeYWriter.SetSizeY(masterLast, DataTables.GetDouble(28))
        ElseIf SizeYReader.GetSizeY(masterLast) = DataTables.GetDouble(13) Then
            SizeYWriter.SetSizeY(masterLast, DataTables.GetDouble(28))
        End If

        Dim lz As Double
        If SizeZReader.GetSizeZ(masterLast) > DataTables.GetDouble(28) Then
            lz = DataTables.GetDouble(28) - SizeZReader.GetSizeZ(masterLast)
            ObjectScaler.Scale(masterLast, DataTables.GetDouble(13), SizeXReader.GetSizeX(masterLast), DataTables.GetDouble(13), SizeYReader.GetSizeY(masterLast), lz, SizeZReader.GetSizeZ(masterLast), DataTables.GetInt(2) <> 0)
            SizeZWriter.SetSizeZ(masterLast, DataTables.GetDouble(28))
        ElseIf SizeZReader.GetSizeZ(masterLast) = DataTables.GetDouble(13) Then
            SizeZWriter.SetSizeZ(masterLast, DataTables.GetDouble(28))
        End If

        Dim dims As Dictionary(Of String, Double)
        Dim otherDims As Dictionary(Of String, Double)
        ' The primary block runs only when comparing primaryFile with the empty string does not
        ' return the entry 0 value. When it is skipped, the Else branch below still sets the value
        ' that SingletonHolder08 holds.
        If SingletonHolder574.CompareStrings(primaryFile, "", DataTables.GetInt(0) <> 0) <> DataTables.GetInt(0) Then
            ' Resets the document and then runs an import command whose text is the file path
            ' placed between string-table entries 69415 and 69437. SelectImported then binds the
            ' imported geometry to the master foot, last and insert.
            DocumentResetter.Reset(SingletonHolder455.GetInstance(), DataTables.GetInt(2) <> 0)
            CommandPrompt2.Run(TextFormatter2.Concat(StringTable.GetString(69415), primaryFile, StringTable.GetString(69437)), DataTables.GetInt(2) <> 0)
            CurveSelectionHelper.SelectImported(masterFoot, masterLast, masterInsert)
            SingletonHolder505.Update(masterLast)
            dims = DictionaryFactory.Create()
            ' DimensionCollector measures masterLast into a fresh dictionary whose keys are member
            ' names and whose values are the measured numbers.
            DimensionCollector.Collect(masterLast, dims)

            For Each entry As KeyValuePair(Of String, Double) In dims
                ' Only entries whose value fails the equality test against the entry 13 value are
                ' applied. Each one is packed into a new argument array and set on lastModel by
                ' name, with the entry 9 CallType. A key is therefore used directly as a member
                ' name.
                If If(EntryValueReader.GetValue(entry) = DataTables.GetDouble(13), 1, 0) = DataTables.GetInt(0) Then
                    Dim args As Object() = New Object(DataTables.GetInt(2) - 1) {}
                    args(DataTables.GetInt(0)) = EntryValueReader.GetValue(entry)
                    MemberInvoker.Invoke(lastModel, EntryKeyReader.GetKey(entry), CType(DataTables.GetInt(9), CallType), args)
                End If
            Next

            ' A second pass over masterLast, this time filled by DocumentLookup, runs when
            ' primaryFile and secondaryFile compare to the entry 0 result or when reusePrimary is
            ' True. VB's Or evaluates both operands.
            If SingletonHolder574.CompareStrings(primaryFile, secondaryFile, DataTables.GetInt(0) <> 0) = DataTables.GetInt(0) Or reusePrimary Then
                otherDims = DictionaryFactory.Create()
                DocumentLookup.Fill(masterLast, otherDims)
                For Each entry As KeyValuePair(Of String, Double) In otherDims
                    If If(EntryValueReader.GetValue(entry) = DataTables.GetDouble(13), 1, 0) = DataTables.GetInt(0) Then
                        Dim args As Object() = New Object(DataTables.GetInt(2) - 1) {}
                        args(DataTables.GetInt(0)) = EntryValueReader.GetValue(entry)
                        MemberInvoker.Invoke(lastModel, EntryKeyReader.GetKey(entry), CType(DataTables.GetInt(9), CallType), args)
                    End If
                Next
            End If
            ' Marks lastModel after all dimension writes and before the derived values below read
            ' it.
            EntityMarker.Mark(lastModel)
            ' Three similar gates follow. Each requires its option in the settings, requires that
            ' neither IndexResolver nor CountResolver returns -1 for lastModel, and checks a
            ' masterLast reading against the entry 13 value. VB's And does not short-circuit, so
            ' every resolver and reader runs even when the option test fails.
            If OptionReader1.IsSet(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())) And If(IndexResolver.Resolve(lastModel) = -1, 1, 0) = DataTables.GetInt(0) And If(CountResolver.Resolve(lastModel) = -1, 1, 0) = DataTables.GetInt(0) And If(DimensionValueReader.Read(masterLast) = DataTables.GetDouble(13), 1, 0) = DataTables.GetInt(0) Then
                ' When the gate passes, the SingletonHolder468 value is scaled by the
                ' DimensionValueReader result for lastModel. Otherwise it is copied unchanged, so
                ' SingletonHolder08 is always assigned on this path.
                SingletonHolder08.SetValue(lastModel, SingletonHolder468.GetValue(lastModel) * DimensionValueReader.Read(lastModel))
            Else
                SingletonHolder08.SetValue(lastModel, SingletonHolder468.GetValue(lastModel))
            End If
            If OptionReader2.IsSet(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())) And If(IndexResolver.Resolve(lastModel) = -1, 1, 0) = DataTables.GetInt(0) And If(CountResolver.Resolve(lastModel) = -1, 1, 0) = DataTables.GetInt(0) And If(SingletonHolder09.Read(masterLast) = DataTables.GetDouble(13), 1, 0) = DataTables.GetInt(0) Then
                SingletonHolder503.SetValue(lastModel, SingletonHolder502.GetValue(lastModel) * SingletonHolder09.Read(lastModel))
            End If
            If OptionReader3.IsSet(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())) And If(IndexResolver.Resolve(lastModel) = -1, 1, 0) = DataTables.GetInt(0) And If(CountResolver.Resolve(lastModel) = -1, 1, 0) = DataTables.GetInt(0) And If(SingletonHolder10.Read(masterLast) = DataTables.GetDouble(13), 1, 0) = DataTables.GetInt(0) Then
                SingletonHolder501.SetValue(lastModel, SingletonHolder500.GetValue(lastModel) * SingletonHolder10.Read(lastModel))
            End If
            If If(OptionReader4.IsSet(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())), 1, 0) = DataTables.GetInt(0) Then
                SingletonHolder11.SetValue(lastModel, SingletonHolder518.GetValue(lastModel) / SingletonHolder502.GetValue(lastModel))
            End If
            SingletonHolder504.Update(lastModel)
        Else
            ' Without a primary import, the product is taken unconditionally, with none of the
            ' option or resolver checks.
            SingletonHolder08.SetValue(lastModel, SingletonHolder468.GetValue(lastModel) * DimensionValueReader.Read(lastModel))
        End If

        Dim blindDims As Dictionary(Of String, Double)
        ' The secondary block runs when secondaryFile passes its own gate, or when reusePrimary is
        ' True and primaryFile passes the primary gate.
        If (SingletonHolder574.CompareStrings(secondaryFile, "", DataTables.GetInt(0) <> 0) <> DataTables.GetInt(0) Or (reusePrimary And SingletonHolder574.CompareStrings(primaryFile, "", DataTables.GetInt(0) <> 0) <> DataTables.GetInt(0))) Then
            DocumentResetter.Reset(SingletonHolder455.GetInstance(), DataTables.GetInt(2) <> 0)
            ' The reusePrimary comparison with entry 0 chooses the file to import: one outcome
            ' imports secondaryFile, the other imports primaryFile again.
            If If(reusePrimary, 1, 0) = DataTables.GetInt(0) Then
                CommandPrompt2.Run(TextFormatter2.Concat(StringTable.GetString(69415), secondaryFile, StringTable.GetString(69437)), DataTables.GetInt(2) <> 0)
            Else
                CommandPrompt2.Run(TextFormatter2.Concat(StringTable.GetString(69415), primaryFile, StringTable.GetString(69437)), DataTables.GetInt(2) <> 0)
            End If
            CurveSelectionHelper.SelectImported(masterFoot, masterLast, masterInsert)
            SingletonHolder505.Update(masterLast)

            blindDims = DictionaryFactory.Create()
            ' Unlike the primary pass, this block uses only the DocumentLookup filler. Its
            ' matching entries overwrite members that the primary pass set on lastModel.
            DocumentLookup.Fill(masterLast, blindDims)
            For Each entry As KeyValuePair(Of String, Double) In blindDims
                If If(EntryValueReader.GetValue(entry) = DataTables.GetDouble(13), 1, 0) = DataTables.GetInt(0) Then
                    Dim args As Object() = New Object(DataTables.GetInt(2) - 1) {}
                    args(DataTables.GetInt(0)) = EntryValueReader.GetValue(entry)
                    MemberInvoker.Invoke(lastModel, EntryKeyReader.GetKey(entry), CType(DataTables.GetInt(9), CallType), args)
                End If
            Next
            SingletonHolder504.Update(lastModel)

        End If

        If FlagCheck.IsSet(settings) Then
            If OptionReader1.IsSet(settings) Then SingletonHolder08.SetValue(lastModel, LastValueReader.Read(lastModel) - OffsetReader.Read(lastModel) * DataTables.GetDouble(1))
            If OptionReader4.IsSet(settings) Then SingletonHolder521.SetValue(lastModel, SingletonHolder518.GetValue(lastModel) - OffsetReader.Read(lastModel) * DataTables.GetDouble(1))
            If OptionReader2.IsSet(settings) Then SingletonHolder503.SetValue(lastModel, SingletonHolder502.GetValue(lastModel) - OffsetReader.Read(lastModel) * DataTables.GetDouble(58))
            If OptionReader3.IsSet(settings) Then SingletonHolder501.SetValue(lastModel, SingletonHolder500.GetValue(lastModel) - OffsetReader.Read(lastModel) * DataTables.GetDouble(58))
            If OptionReader4.IsSet(settings) Then DocumentPropertySetter.SetValue(lastModel, AngleCalculator.Calculate(lastModel) - OffsetReader.Read(lastModel) * DataTables.GetDouble(1))
        End If

        ' The outline block below runs only when the table entry 0 flag is True.
        buildOutline = DataTables.GetInt(0) <> 0
        Dim origin, startPoint, sidePoint As Point3d
        Dim startDirection, unitVector, endDirection As Vector3d
        Dim outline As NurbsCurve
        Dim planeOrigin As Point3d
        Dim outlinePlane As Plane
        Dim xform As Transform
        Dim outlineArc As Arc
        Dim box As BoundingBox
        Dim minPoint As Point3d
        If buildOutline Then
            origin = New Point3d(DataTables.GetDouble(13), DataTables.GetDouble(13), DataTables.GetDouble(13))
            startPoint = New Point3d(-VolumeCalculator.Calculate(lastModel), SingletonHolder12.GetValue(lastModel), DataTables.GetDouble(13))
            sidePoint = New Point3d(RadiusReader.Read(lastModel) * SingletonHolder14.Cosine(SingletonHolder13.GetAngle(lastModel)), RadiusReader.Read(lastModel) * SingletonHolder520.Sine(SingletonHolder13.GetAngle(lastModel)), DataTables.GetDouble(13))
            startDirection = New Vector3d(-SingletonHolder520.Sine(SingletonHolder15.GetAngle(lastModel)), SingletonHolder14.Cosine(SingletonHolder15.GetAngle(lastModel)), DataTables.GetDouble(13))
            unitVector = UnitVectorProvider.GetUnitVector()
            endDirection = New Vector3d(SingletonHolder520.Sine(SingletonHolder16.GetAngle(lastModel)), SingletonHolder14.Cosine(SingletonHolder16.GetAngle(lastModel)), DataTables.GetDouble(13))
            ' Rhino's Arc(Point3d, Vector3d, Point3d) builds the arc from startPoint, its start
            ' tangent and the origin as end point. startPoint's X is the negated VolumeCalculator
            ' result.
            outlineArc = New Arc(startPoint, New Vector3d(DataTables.GetDouble(13), DataTables.GetDouble(27), DataTables.GetDouble(13)), origin)
            outline = ArcBuilder.ToNurbsCurve(outlineArc)
            CurveDisposer.Handle(outline)
            planeOrigin = New Point3d(DataTables.GetDouble(13), DataTables.GetDouble(13), HeightReader.Read(lastModel))
            ' The plane's axes are (c, 0, -s) and (s, 0, c), both built from the same
            ' CurveLengthProvider value. Their dot product is c·s − s·c = 0, so they stay
            ' perpendicular for any value. The plane sits at the HeightReader height on the Z
            ' axis.
            outlinePlane = New Plane(planeOrigin, New Vector3d(SingletonHolder14.Cosine(CurveLengthProvider.GetValue(lastModel)), DataTables.GetDouble(13), -SingletonHolder520.Sine(CurveLengthProvider.GetValue(lastModel))), New Vector3d(SingletonHolder520.Sine(CurveLengthProvider.GetValue(lastModel)), DataTables.GetDouble(13), SingletonHolder14.Cosine(CurveLengthProvider.GetValue(lastModel))))
            ' PlaneToPlane maps outlinePlane onto world XY, so the transformed outline's bounding
            ' box is measured in that plane.
            xform = TransformFactory2.PlaneToPlane(outlinePlane, PlaneFactory2.GetWorldXY())
            BrepEditor.Transform(outline, xform)
            startPoint = AnchorPointReader.GetPoint(outline)
            box = BoundingBoxFactory.Create(outline, DataTables.GetInt(2) <> 0)
            minPoint = BoundingBoxMin.GetMin(box)
            ' Stores the negated X of the box minimum. For example, a minimum X of -35 stores 35.
            SingletonHolder17.SetValue(lastModel, -PointXReader2.GetX(minPoint))
            If FlagCheck.IsSet(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())) And If(OptionReader5.IsSet(settings), 1, 0) = DataTables.GetInt(0) Then
                PointAdder2.SetValue(lastModel, SingletonHolder468.GetValue(lastModel) - SingletonHolder18.GetValue(lastModel))
                SingletonHolder08.SetValue(lastModel, LastValueReader.Read(lastModel) - SingletonHolder18.GetValue(lastModel))
                SingletonHolder491.SetValue(lastModel, SingletonHolder486.GetValue(lastModel) - SingletonHolder18.GetValue(lastModel))
            End If
        End If

        Dim insertDims As Dictionary(Of String, Double)
        ' The insert block imports insertFile, fits masterInsert to masterLast, and applies the
        ' collected insert dimensions to insertModel by member name. The refresh afterwards runs
        ' only if the insert block ran.
        If SingletonHolder574.CompareStrings(insertFile, "", DataTables.GetInt(0) <> 0) <> DataTables.GetInt(0) Then
            DocumentResetter.Reset(SingletonHolder455.GetInstance(), DataTables.GetInt(2) <> 0)
            CommandPrompt2.Run(TextFormatter2.Concat(StringTable.GetString(69415), insertFile, StringTable.GetString(69437)), DataTables.GetInt(2) <> 0)
            CurveSelectionHelper.SelectImported(masterFoot, masterLast, masterInsert)
            InsertFitter.Fit(masterInsert, masterLast)

            insertDims = DictionaryFactory.Create()
            InsertDimensionCollector.Collect(masterInsert, insertDims)
            For Each entry As KeyValuePair(Of String, Double) In insertDims
                If If(EntryValueReader.GetValue(entry) = DataTables.GetDouble(13), 1, 0) = DataTables.GetInt(0) Then
                    Dim args As Object() = New Object(DataTables.GetInt(2) - 1) {}
                    args(DataTables.GetInt(0)) = EntryValueReader.GetValue(entry)
                    MemberInvoker.Invoke(insertModel, EntryKeyReader.GetKey(entry), CType(DataTables.GetInt(9), CallType), args)
                End If
            Next
            InsertRefresher.Refresh(insertModel)

        Else
        End If
        '-------------------------------------------------------------------------Layer 5 - Bottom

        Dim bottomDims As Dictionary(Of String, Double)
        ' The bottom block mirrors the insert block. It converts masterBottom against masterLast,
        ' fills a dictionary through ResultFiller, and sets the matching members on bottomModel.
        If SingletonHolder574.CompareStrings(bottomFile, "", DataTables.GetInt(0) <> 0) <> DataTables.GetInt(0) Then
            DocumentResetter.Reset(SingletonHolder455.GetInstance(), DataTables.GetInt(2) <> 0)
            CommandPrompt2.Run(TextFormatter2.Concat(StringTable.GetString(69415), bottomFile, StringTable.GetString(69437)), DataTables.GetInt(2) <> 0)
            CurveSelectionHelper.SelectImported(masterFoot, masterLast, masterInsert)
            CurveConverter.Convert(masterBottom, masterLast)

            bottomDims = DictionaryFactory.Create()
            ResultFiller.Fill(masterBottom, bottomDims)
            For Each entry As KeyValuePair(Of String, Double) In bottomDims
                If If(EntryValueReader.GetValue(entry) = DataTables.GetDouble(13), 1, 0) = DataTables.GetInt(0) Then
                    Dim args As Object() = New Object(DataTables.GetInt(2) - 1) {}
                    args(DataTables.GetInt(0)) = EntryValueReader.GetValue(entry)
                    MemberInvoker.Invoke(bottomModel, EntryKeyReader.GetKey(entry), CType(DataTables.GetInt(9), CallType), args)
                End If
            Next

            BottomRefresher.Refresh(bottomModel)
        End If
        '-------------------------------------------------------------------------Layer 5 - Bottom
        If CurveKind.GetKind(SingletonHolder535.GetBottom(SingletonHolder455.GetInstance())) = DataTables.GetDouble(13) Then
            ' Presets on the bottom depend on CurveKind matching the entry 13, 21, 1 or 58 value.
            ' The four branches set the same twelve values except SingletonHolder27 and
            ' SingletonHolder30. A kind that matches none of them leaves the bottom untouched. The
            ' bottom is fetched again through SingletonHolder535 on every call.
            SingletonHolder19.SetValue(SingletonHolder535.GetBottom(SingletonHolder455.GetInstance()), DataTables.GetDouble(41))
            SingletonHolder20.SetValue(SingletonHolder535.GetBottom(SingletonHolder455.GetInstance()), DataTables.GetDouble(21))
            SingletonHolder21.SetValue(SingletonHolder535.GetBottom(SingletonHolder455.GetInstance()), DataTables.GetDouble(21))
            SingletonHolder22.SetValue(SingletonHolder535.GetBottom(SingletonHolder455.GetInstance()), DataTables.GetDouble(42))
            SingletonHolder23.SetValue(SingletonHolder535.GetBottom(SingletonHolder455.GetInstance()), DataTables.GetDouble(42))
            SingletonHolder24.SetValue(SingletonHolder535.GetBottom(SingletonHolder455.GetInstance()), DataTables.GetDouble(28))
            SingletonHolder25.SetValue(SingletonHolder535.GetBottom(SingletonHolder455.GetInstance()), DataTables.GetDouble(53))
            SingletonHolder26.SetValue(SingletonHolder535.GetBottom(SingletonHolder455.GetInstance()), DataTables.GetDouble(13))
            SingletonHolder27.SetValue(SingletonHolder535.GetBottom(SingletonHolder455.GetInstance()), DataTables.GetDouble(13))
            SingletonHolder28.SetValue(SingletonHolder535.GetBottom(SingletonHolder455.GetInstance()), DataTables.GetDouble(13))
            SingletonHolder29.SetValue(SingletonHolder535.GetBottom(SingletonHolder455.GetInstance()), DataTables.GetDouble(53))
            SingletonHolder30.SetValue(SingletonHolder535.GetBottom(SingletonHolder455.GetInstance()), DataTables.GetDouble(13))
        ElseIf CurveKind.GetKind(SingletonHolder535.GetBottom(SingletonHolder455.GetInstance())) = DataTables.GetDouble(21) Then
            SingletonHolder19.SetValue(SingletonHolder535.GetBottom(SingletonHolder455.GetInstance()), DataTables.GetDouble(41))
            SingletonHolder20.SetValue(SingletonHolder535.GetBottom(SingletonHolder455.GetInstance()), DataTables.GetDouble(21))
            SingletonHolder21.SetValue(SingletonHolder535.GetBottom(SingletonHolder455.GetInstance()), DataTables.GetDouble(21))
            SingletonHolder22.SetValue(SingletonHolder535.GetBottom(SingletonHolder455.GetInstance()), DataTables.GetDouble(42))
            SingletonHolder23.SetValue(SingletonHolder535.GetBottom(SingletonHolder455.GetInstance()), DataTables.GetDouble(42))
            SingletonHolder24.SetValue(SingletonHolder535.GetBottom(SingletonHolder455.GetInstance()), DataTables.GetDouble(28))
            SingletonHolder25.SetValue(SingletonHolder535.GetBottom(SingletonHolder455.GetInstance()), DataTables.GetDouble(53))
            SingletonHolder26.SetValue(SingletonHolder535.GetBottom(SingletonHolder455.GetInstance()), DataTables.GetDouble(13))
            ' This branch is the only one that sets SingletonHolder30 to entry 59. Both this
            ' branch and the two below set SingletonHolder27 to entry 81.
            SingletonHolder27.SetValue(SingletonHolder535.GetBottom(SingletonHolder455.GetInstance()), DataTables.GetDouble(81))
            SingletonHolder28.SetValue(SingletonHolder535.GetBottom(SingletonHolder455.GetInstance()), DataTables.GetDouble(13))
            SingletonHolder29.SetValue(SingletonHolder535.GetBottom(SingletonHolder455.GetInstance()), DataTables.GetDouble(53))
            SingletonHolder30.SetValue(SingletonHolder535.GetBottom(SingletonHolder455.GetInstance()), DataTables.GetDouble(59))
        ElseIf CurveKind.GetKind(SingletonHolder535.GetBottom(SingletonHolder455.GetInstance())) = DataTables.GetDouble(1) Then
            SingletonHolder19.SetValue(SingletonHolder535.GetBottom(SingletonHolder455.GetInstance()), DataTables.GetDouble(41))
            SingletonHolder20.SetValue(SingletonHolder535.GetBottom(SingletonHolder455.GetInstance()), DataTables.GetDouble(21))
            SingletonHolder21.SetValue(SingletonHolder535.GetBottom(SingletonHolder455.GetInstance()), DataTables.GetDouble(21))
            SingletonHolder22.SetValue(SingletonHolder535.GetBottom(SingletonHolder455.GetInstance()), DataTables.GetDouble(42))
            SingletonHolder23.SetValue(SingletonHolder535.GetBottom(SingletonHolder455.GetInstance()), DataTables.GetDouble(42))
            SingletonHolder24.SetValue(SingletonHolder535.GetBottom(SingletonHolder455.GetInstance()), DataTables.GetDouble(28))
            SingletonHolder25.SetValue(SingletonHolder535.GetBottom(SingletonHolder455.GetInstance()), DataTables.GetDouble(53))
            SingletonHolder26.SetValue(SingletonHolder535.GetBottom(SingletonHolder455.GetInstance()), DataTables.GetDouble(13))
            SingletonHolder27.SetValue(SingletonHolder535.GetBottom(SingletonHolder455.GetInstance()), DataTables.GetDouble(81))
            SingletonHolder28.SetValue(SingletonHolder535.GetBottom(SingletonHolder455.GetInstance()), DataTables.GetDouble(13))
            SingletonHolder29.SetValue(SingletonHolder535.GetBottom(SingletonHolder455.GetInstance()), DataTables.GetDouble(53))
            SingletonHolder30.SetValue(SingletonHolder535.GetBottom(SingletonHolder455.GetInstance()), DataTables.GetDouble(13))
        ElseIf CurveKind.GetKind(SingletonHolder535.GetBottom(SingletonHolder455.GetInstance())) = DataTables.GetDouble(58) Then
            SingletonHolder19.SetValue(SingletonHolder535.GetBottom(SingletonHolder455.GetInstance()), DataTables.GetDouble(41))
            SingletonHolder20.SetValue(SingletonHolder535.GetBottom(SingletonHolder455.GetInstance()), DataTables.GetDouble(21))
            SingletonHolder21.SetValue(SingletonHolder535.GetBottom(SingletonHolder455.GetInstance()), DataTables.GetDouble(21))
            SingletonHolder22.SetValue(SingletonHolder535.GetBottom(SingletonHolder455.GetInstance()), DataTables.GetDouble(42))
            SingletonHolder23.SetValue(SingletonHolder535.GetBottom(SingletonHolder455.GetInstance()), DataTables.GetDouble(42))
            SingletonHolder24.SetValue(SingletonHolder535.GetBottom(SingletonHolder455.GetInstance()), DataTables.GetDouble(28))
            SingletonHolder25.SetValue(SingletonHolder535.GetBottom(SingletonHolder455.GetInstance()), DataTables.GetDouble(53))
            SingletonHolder26.SetValue(SingletonHolder535.GetBottom(SingletonHolder455.GetInstance()), DataTables.GetDouble(13))
            SingletonHolder27.SetValue(SingletonHolder535.GetBottom(SingletonHolder455.GetInstance()), DataTables.GetDouble(81))
            SingletonHolder28.SetValue(SingletonHolder535.GetBottom(SingletonHolder455.GetInstance()), DataTables.GetDouble(13))
            SingletonHolder29.SetValue(SingletonHolder535.GetBottom(SingletonHolder455.GetInstance()), DataTables.GetDouble(53))
            SingletonHolder30.SetValue(SingletonHolder535.GetBottom(SingletonHolder455.GetInstance()), DataTables.GetDouble(13))
        End If

        ' Rebuilds the shape only after every model value above has been written. silent is passed
        ' through alongside fixed table flags.
        CurveBuilder.Build(ShapeLookup.Lookup(SingletonHolder455.GetInstance()), DataTables.GetInt(0) <> 0, DataTables.GetInt(2) <> 0, DataTables.GetInt(2) <> 0, DataTables.GetInt(2) <> 0, DataTables.GetInt(2) <> 0, DataTables.GetInt(2) <> 0, DataTables.GetInt(2) <> 0, silent, DataTables.GetInt(0) <> 0, DataTables.GetInt(0) <> 0)
        ViewControls.Update(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()), DataTables.GetInt(0) <> 0)
        ' The silent comparison with entry 0 decides whether SingletonHolder31 runs and the
        ' message from string-table entry 69386 is shown.
        If If(silent, 1, 0) = DataTables.GetInt(0) Then
            SingletonHolder31.Run()
            SingletonHolder32.Show(StringTable.GetString(69386))
        End If
        ' Restores the redraw state with the entry 2 flag, then forces one redraw so all the
        ' changes appear together.
        DisplayRefresher.SetRedraw(SingletonHolder531.GetDocument(ShapeLookup.Lookup(SingletonHolder455.GetInstance())), DataTables.GetInt(2) <> 0)
        SingletonHolder572.Redraw(SingletonHolder531.GetDocument(ShapeLookup.Lookup(SingletonHolder455.GetInstance())))
    End Sub

End Class
