' Keeps a shared settings object and related document items in step, and builds a single curve
' from two crossing NURBS curves joined by a fillet arc. Both settings routines fetch the settings
' afresh on every use through SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()) and
' return Nothing. ApplyDocumentSettings copies each selector's IsActive state into a matching
' writer, then sets a flag on selector results and applies them. ReadDocumentSettings goes the
' other way: it reads checker flags from the settings and writes them onto selector results.
' JoinTrimmedCurves uses Rhino geometry types to find the corner, build the fillet, trim both
' inputs at the arc and join the three parts.
Imports Rhino.Geometry
Imports Rhino.Geometry.Intersect

Partial Module BrepOperations
    ''' <summary>
    ''' Runs in two phases. First, fourteen blocks each pass one selector's result to
    ''' InstanceHolder080.IsActive and use the answer to choose which table-derived Boolean a paired
    ''' writer receives. Second, ObjectSetter.Apply is run on selector results, most of them after
    ''' FlagSetter.SetFlag. The writers in the first phase therefore see the state of the selected
    ''' items from before any second-phase changes.
    ''' </summary>
    Public Function ApplyDocumentSettings() As Object
        ' The settings lookup is written out in full at each use, so every call asks the singleton
        ' again and no value is cached in this method. An active result selects
        ' DataTables.GetInt(2) <> 0 for the writer; anything else selects DataTables.GetInt(0) <>
        ' 0.
        If InstanceHolder080.IsActive(CurveSelector.SelectCurves(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))) Then
            RenderSettingWriter.Write(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()), DataTables.GetInt(2) <> 0)
        Else
            ' Both branches call the same writer with the same settings object, so the writer
            ' always runs once and only its Boolean argument depends on the test.
            RenderSettingWriter.Write(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()), DataTables.GetInt(0) <> 0)
        End If
        ' The pairing is fixed per block as written: the SurfaceSelector2 result decides what
        ' ColorWriter receives. To change which writer follows which selector, change the block
        ' itself, not the order of the blocks.
        If InstanceHolder080.IsActive(SurfaceSelector2.SelectSurfaces(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))) Then
            ColorWriter.Write(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()), DataTables.GetInt(2) <> 0)
        Else
            ColorWriter.Write(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()), DataTables.GetInt(0) <> 0)
        End If
        ' SolidSelector is tested only here. It does not appear in the second phase below, so its
        ' results are read but never flagged or applied by this method.
        If InstanceHolder080.IsActive(SolidSelector.SelectSolids(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))) Then
            LineWeightWriter.Write(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()), DataTables.GetInt(2) <> 0)
        Else
            LineWeightWriter.Write(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()), DataTables.GetInt(0) <> 0)
        End If
        ' The remaining blocks follow the same pattern: each selector call is made twice, once for
        ' the test and once inside the branch. A selector that returned different results between
        ' calls would see those calls act on different sets.
        If InstanceHolder080.IsActive(EntitySelector.SelectEntities(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))) Then
            LayerWriter.Write(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()), DataTables.GetInt(2) <> 0)
        Else
            LayerWriter.Write(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()), DataTables.GetInt(0) <> 0)
        End If
        If InstanceHolder080.IsActive(ViewSelector.SelectViews(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))) Then
            GroupWriter.Write(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()), DataTables.GetInt(2) <> 0)
        Else
            GroupWriter.Write(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()), DataTables.GetInt(0) <> 0)
        End If
        If InstanceHolder080.IsActive(GroupSelector.SelectGroups(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))) Then
            TextStyleWriter.Write(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()), DataTables.GetInt(2) <> 0)
        Else
            TextStyleWriter.Write(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()), DataTables.GetInt(0) <> 0)
        End If
        If InstanceHolder080.IsActive(TextSelector.SelectTexts(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))) Then
            DimensionWriter.Write(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()), DataTables.GetInt(2) <> 0)
        Else
            DimensionWriter.Write(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()), DataTables.GetInt(0) <> 0)
        End If
        If InstanceHolder080.IsActive(PointSelector.SelectPoints(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))) Then
            HatchWriter.Write(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()), DataTables.GetInt(2) <> 0)
        Else
            HatchWriter.Write(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()), DataTables.GetInt(0) <> 0)
        End If
        If InstanceHolder080.IsActive(HatchSelector.SelectHatches(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))) Then
            ViewWriter.Write(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()), DataTables.GetInt(2) <> 0)
        Else
            ViewWriter.Write(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()), DataTables.GetInt(0) <> 0)
        End If
        If InstanceHolder080.IsActive(TextStyleSelector.SelectTextStyles(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))) Then
            BlockWriter.Write(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()), DataTables.GetInt(2) <> 0)
        Else
            BlockWriter.Write(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()), DataTables.GetInt(0) <> 0)
        End If
        ' The four LayerNameMapper blocks run in the order D, A, B, C, and they drive
        ' LinetypeWriter, MaterialWriter, LightWriter and TextureWriter in that order. The second
        ' phase and ReadDocumentSettings keep the same D, A, B, C order.
        If InstanceHolder080.IsActive(LayerNameMapperD.MapLayerNames(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))) Then
            LinetypeWriter.Write(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()), DataTables.GetInt(2) <> 0)
        Else
            LinetypeWriter.Write(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()), DataTables.GetInt(0) <> 0)
        End If
        If InstanceHolder080.IsActive(LayerNameMapperA.MapLayerNames(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))) Then
            MaterialWriter.Write(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()), DataTables.GetInt(2) <> 0)
        Else
            MaterialWriter.Write(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()), DataTables.GetInt(0) <> 0)
        End If
        If InstanceHolder080.IsActive(LayerNameMapperB.MapLayerNames(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))) Then
            LightWriter.Write(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()), DataTables.GetInt(2) <> 0)
        Else
            LightWriter.Write(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()), DataTables.GetInt(0) <> 0)
        End If
        If InstanceHolder080.IsActive(LayerNameMapperC.MapLayerNames(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))) Then
            TextureWriter.Write(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()), DataTables.GetInt(2) <> 0)
        Else
            TextureWriter.Write(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()), DataTables.GetInt(0) <> 0)
        End If
        ' The CurveSelector result is only applied and gets no FlagSetter call, unlike the twelve
        ' selector results that follow.
        ObjectSetter.Apply(CurveSelector.SelectCurves(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())))

        ' Each of the following twelve pairs sets the flag to DataTables.GetInt(0) <> 0 without
        ' any test, then applies. The set comes first so that Apply acts on the flagged state.
        ' Each call to the selector is made separately and is not shared between the two lines.
        FlagSetter.SetFlag(SurfaceSelector2.SelectSurfaces(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())), DataTables.GetInt(0) <> 0)
        ObjectSetter.Apply(SurfaceSelector2.SelectSurfaces(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())))
        FlagSetter.SetFlag(EntitySelector.SelectEntities(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())), DataTables.GetInt(0) <> 0)
        ObjectSetter.Apply(EntitySelector.SelectEntities(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())))
        FlagSetter.SetFlag(ViewSelector.SelectViews(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())), DataTables.GetInt(0) <> 0)
        ObjectSetter.Apply(ViewSelector.SelectViews(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())))
        FlagSetter.SetFlag(GroupSelector.SelectGroups(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())), DataTables.GetInt(0) <> 0)
        ObjectSetter.Apply(GroupSelector.SelectGroups(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())))
        FlagSetter.SetFlag(TextSelector.SelectTexts(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())), DataTables.GetInt(0) <> 0)
        ObjectSetter.Apply(TextSelector.SelectTexts(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())))
        FlagSetter.SetFlag(PointSelector.SelectPoints(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())), DataTables.GetInt(0) <> 0)
        ObjectSetter.Apply(PointSelector.SelectPoints(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())))
        FlagSetter.SetFlag(HatchSelector.SelectHatches(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())), DataTables.GetInt(0) <> 0)
        ObjectSetter.Apply(HatchSelector.SelectHatches(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())))
        FlagSetter.SetFlag(TextStyleSelector.SelectTextStyles(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())), DataTables.GetInt(0) <> 0)
        ObjectSetter.Apply(TextStyleSelector.SelectTextStyles(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())))
        ' The mapper results are handled last, again in the order D, A, B, C.
        FlagSetter.SetFlag(LayerNameMapperD.MapLayerNames(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())), DataTables.GetInt(0) <> 0)
        ObjectSetter.Apply(LayerNameMapperD.MapLayerNames(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())))
        FlagSetter.SetFlag(LayerNameMapperA.MapLayerNames(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())), DataTables.GetInt(0) <> 0)
        ObjectSetter.Apply(LayerNameMapperA.MapLayerNames(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())))
        FlagSetter.SetFlag(LayerNameMapperB.MapLayerNames(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())), DataTables.GetInt(0) <> 0)
        ObjectSetter.Apply(LayerNameMapperB.MapLayerNames(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())))
        FlagSetter.SetFlag(LayerNameMapperC.MapLayerNames(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())), DataTables.GetInt(0) <> 0)
        ObjectSetter.Apply(LayerNameMapperC.MapLayerNames(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())))
        ' Always returns Nothing, so a caller learns nothing about success from the return value.
        Return Nothing
    End Function

    ''' <summary>
    ''' For each of fourteen selector results, reads a checker's IsChecked on the current settings,
    ''' writes the matching Boolean onto that result with ObjectFlagWriter.WriteFlag, then applies
    ''' it. The selector order matches the first phase of ApplyDocumentSettings, from CurveSelector
    ''' through LayerNameMapperC.
    ''' </summary>
    Public Function ReadDocumentSettings() As Object
        ' A checked flag writes DataTables.GetInt(2) <> 0, and an unchecked one writes
        ' DataTables.GetInt(0) <> 0. For example, if CurveFlagChecker reports True, the
        ' CurveSelector result receives the first value and is then applied.
        If CurveFlagChecker.IsChecked(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())) Then
            ObjectFlagWriter.WriteFlag(CurveSelector.SelectCurves(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())), DataTables.GetInt(2) <> 0)
            ' Apply appears in both branches, so every selector result is applied whichever way
            ' the check goes. Each result is written before it is applied in every block.
            ObjectSetter.Apply(CurveSelector.SelectCurves(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())))
        Else
            ObjectFlagWriter.WriteFlag(CurveSelector.SelectCurves(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())), DataTables.GetInt(0) <> 0)
            ObjectSetter.Apply(CurveSelector.SelectCurves(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())))
        End If
        ' The checker-to-selector pairing is fixed as written: GetterFlagReader decides the flag
        ' for the SurfaceSelector2 result.
        If GetterFlagReader.IsChecked(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())) Then
            ObjectFlagWriter.WriteFlag(SurfaceSelector2.SelectSurfaces(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())), DataTables.GetInt(2) <> 0)
            ObjectSetter.Apply(SurfaceSelector2.SelectSurfaces(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())))
        Else
            ObjectFlagWriter.WriteFlag(SurfaceSelector2.SelectSurfaces(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())), DataTables.GetInt(0) <> 0)
            ObjectSetter.Apply(SurfaceSelector2.SelectSurfaces(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())))
        End If
        ' BlockReferenceSelector is used here as a checker through IsChecked, and its answer
        ' decides the flag on the SolidSelector result.
        If BlockReferenceSelector.IsChecked(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())) Then
            ObjectFlagWriter.WriteFlag(SolidSelector.SelectSolids(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())), DataTables.GetInt(2) <> 0)
            ObjectSetter.Apply(SolidSelector.SelectSolids(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())))
        Else
            ObjectFlagWriter.WriteFlag(SolidSelector.SelectSolids(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())), DataTables.GetInt(0) <> 0)
            ObjectSetter.Apply(SolidSelector.SelectSolids(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())))
        End If
        If ColorFlagChecker.IsChecked(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())) Then
            ObjectFlagWriter.WriteFlag(EntitySelector.SelectEntities(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())), DataTables.GetInt(2) <> 0)
            ObjectSetter.Apply(EntitySelector.SelectEntities(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())))
        Else
            ObjectFlagWriter.WriteFlag(EntitySelector.SelectEntities(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())), DataTables.GetInt(0) <> 0)
            ObjectSetter.Apply(EntitySelector.SelectEntities(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())))
        End If
        ' The checker for each block is independent of the others, so one check failing does not
        ' affect later blocks. Each block always writes a flag and applies.
        If LayerFlagChecker.IsChecked(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())) Then
            ObjectFlagWriter.WriteFlag(ViewSelector.SelectViews(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())), DataTables.GetInt(2) <> 0)
            ObjectSetter.Apply(ViewSelector.SelectViews(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())))
        Else
            ObjectFlagWriter.WriteFlag(ViewSelector.SelectViews(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())), DataTables.GetInt(0) <> 0)
            ObjectSetter.Apply(ViewSelector.SelectViews(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())))
        End If
        If GroupFlagChecker.IsChecked(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())) Then
            ObjectFlagWriter.WriteFlag(GroupSelector.SelectGroups(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())), DataTables.GetInt(2) <> 0)
            ObjectSetter.Apply(GroupSelector.SelectGroups(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())))
        Else
            ObjectFlagWriter.WriteFlag(GroupSelector.SelectGroups(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())), DataTables.GetInt(0) <> 0)
            ObjectSetter.Apply(GroupSelector.SelectGroups(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())))
        End If
        If TextStyleFlagChecker.IsChecked(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())) Then
            ObjectFlagWriter.WriteFlag(TextSelector.SelectTexts(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())), DataTables.GetInt(2) <> 0)
            ObjectSetter.Apply(TextSelector.SelectTexts(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())))
        Else
            ObjectFlagWriter.WriteFlag(TextSelector.SelectTexts(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())), DataTables.GetInt(0) <> 0)
            ObjectSetter.Apply(TextSelector.SelectTexts(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())))
        End If
        If DimensionFlagChecker.IsChecked(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())) Then
            ObjectFlagWriter.WriteFlag(PointSelector.SelectPoints(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())), DataTables.GetInt(2) <> 0)
            ObjectSetter.Apply(PointSelector.SelectPoints(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())))
        Else
            ObjectFlagWriter.WriteFlag(PointSelector.SelectPoints(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())), DataTables.GetInt(0) <> 0)
            ObjectSetter.Apply(PointSelector.SelectPoints(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())))
        End If
        If HatchFlagChecker.IsChecked(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())) Then
            ObjectFlagWriter.WriteFlag(HatchSelector.SelectHatches(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())), DataTables.GetInt(2) <> 0)
            ObjectSetter.Apply(HatchSelector.SelectHatches(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())))
        Else
            ObjectFlagWriter.WriteFlag(HatchSelector.SelectHatches(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())), DataTables.GetInt(0) <> 0)
            ObjectSetter.Apply(HatchSelector.SelectHatches(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())))
        End If
        If ViewFlagChecker.IsChecked(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())) Then
            ObjectFlagWriter.WriteFlag(TextStyleSelector.SelectTextStyles(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())), DataTables.GetInt(2) <> 0)
            ObjectSetter.Apply(TextStyleSelector.SelectTextStyles(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())))
        Else
            ObjectFlagWriter.WriteFlag(TextStyleSelector.SelectTextStyles(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())), DataTables.GetInt(0) <> 0)
            ObjectSetter.Apply(TextStyleSelector.SelectTextStyles(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())))
        End If
        ' The last four blocks pair BlockFlagChecker, LinetypeFlagChecker, MaterialFlagChecker and
        ' LightFlagChecker with mapper results D, A, B and C respectively.
        If BlockFlagChecker.IsChecked(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())) Then
            ObjectFlagWriter.WriteFlag(LayerNameMapperD.MapLayerNames(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())), DataTables.GetInt(2) <> 0)
            ObjectSetter.Apply(LayerNameMapperD.MapLayerNames(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())))
        Else
            ObjectFlagWriter.WriteFlag(LayerNameMapperD.MapLayerNames(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())), DataTables.GetInt(0) <> 0)
            ObjectSetter.Apply(LayerNameMapperD.MapLayerNames(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())))
        End If
        If LinetypeFlagChecker.IsChecked(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())) Then
            ObjectFlagWriter.WriteFlag(LayerNameMapperA.MapLayerNames(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())), DataTables.GetInt(2) <> 0)
            ObjectSetter.Apply(LayerNameMapperA.MapLayerNames(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())))
        Else
            ObjectFlagWriter.WriteFlag(LayerNameMapperA.MapLayerNames(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())), DataTables.GetInt(0) <> 0)
            ObjectSetter.Apply(LayerNameMapperA.MapLayerNames(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())))
        End If
        If MaterialFlagChecker.IsChecked(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())) Then
            ObjectFlagWriter.WriteFlag(LayerNameMapperB.MapLayerNames(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())), DataTables.GetInt(2) <> 0)
            ObjectSetter.Apply(LayerNameMapperB.MapLayerNames(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())))
        Else
            ObjectFlagWriter.WriteFlag(LayerNameMapperB.MapLayerNames(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())), DataTables.GetInt(0) <> 0)
            ObjectSetter.Apply(LayerNameMapperB.MapLayerNames(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())))
        End If
        If LightFlagChecker.IsChecked(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())) Then
            ObjectFlagWriter.WriteFlag(LayerNameMapperC.MapLayerNames(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())), DataTables.GetInt(2) <> 0)
            ObjectSetter.Apply(LayerNameMapperC.MapLayerNames(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())))
        Else
            ObjectFlagWriter.WriteFlag(LayerNameMapperC.MapLayerNames(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())), DataTables.GetInt(0) <> 0)
            ObjectSetter.Apply(LayerNameMapperC.MapLayerNames(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())))
        End If
        ' Like ApplyDocumentSettings, returns Nothing in every case.
        Return Nothing
    End Function

    ''' <summary>
    ''' Builds a fillet arc of the given radius between two crossing curves, cuts each curve where
    ''' it meets the arc, and joins the kept part of curveA, the arc and the kept part of curveB. It
    ''' returns the joined curve as NURBS, or Nothing when the inputs fail the guard or the join
    ''' does not give the expected number of curves. The same tolerance from
    ''' DataTables.GetDouble(16) is used for every intersection.
    ''' </summary>
    Public Function JoinTrimmedCurves(curveA As NurbsCurve, curveB As NurbsCurve, radius As Double) As NurbsCurve
        Dim cornerPoint As Point3d
        Dim paramA As Double, paramB As Double
        Dim arcCurve As NurbsCurve
        Dim tangentPointA As Point3d
        Dim tangentPointB As Point3d
        Dim piecesA As Curve()
        Dim trimmedA As NurbsCurve
        Dim piecesB As Curve()
        Dim trimmedB As NurbsCurve
        Dim fillet As Arc
        Dim candidatesA As Curve()
        Dim indexA As Integer
        Dim hitsA As CurveIntersections
        Dim isClearA As Boolean
        Dim candidatesB As Curve()
        Dim indexB As Integer
        Dim hitsB As CurveIntersections
        Dim isClearB As Boolean

        ' Returns Nothing early when either curve is Nothing or when the radius equals
        ' DataTables.GetDouble(13). The comparison is an exact equality on a Double.
        If curveA Is Nothing Or curveB Is Nothing Or radius = DataTables.GetDouble(13) Then
            Return Nothing
        End If

        ' The corner is the point on curveA (GetPointA) of the intersection event at index
        ' DataTables.GetInt(0) from intersecting curveA with curveB. If the curves do not meet,
        ' there is no event to read here.
        cornerPoint = IntersectionPointReader.GetPointA(CurveIntersectionAccess.GetEvent(CurveIntersector.IntersectCurves(curveA, curveB, DataTables.GetDouble(16), DataTables.GetDouble(16)), DataTables.GetInt(0)))
        ' Finds the corner's closest parameter on each curve. These are passed with the radius to
        ' CurveBlender.CreateFillet, which ties the fillet to the corner found above.
        CurveParameterFinder.FindClosestParameter(curveA, cornerPoint, paramA)
        CurveParameterFinder.FindClosestParameter(curveB, cornerPoint, paramB)
        fillet = CurveBlender.CreateFillet(curveA, curveB, radius, paramA, paramB)
        ' The fillet Arc is converted to NURBS because the arc is used both for the intersections
        ' below and as the middle element of the join.
        arcCurve = ArcBuilder.ToNurbsCurve(fillet)
        ' The tangent point is where curveA meets the arc, again read from the event at index
        ' DataTables.GetInt(0). paramA is overwritten with its parameter, so the corner parameter
        ' is no longer held after this line.
        tangentPointA = IntersectionPointReader.GetPointA(CurveIntersectionAccess.GetEvent(CurveIntersector.IntersectCurves(curveA, arcCurve, DataTables.GetDouble(16), DataTables.GetDouble(16)), DataTables.GetInt(0)))
        CurveParameterFinder.FindClosestParameter(curveA, tangentPointA, paramA)
        ' Splitting curveA at the tangent parameter gives pieces on either side of the arc's end.
        ' The loop below chooses one of them to keep.
        piecesA = CurveSplitter.SplitAt(curveA, paramA)
        candidatesA = piecesA
        ' The loop starts at DataTables.GetInt(0) and advances by DataTables.GetInt(2). Which
        ' pieces are visited therefore depends on those table values as well as on the number of
        ' pieces.
        For indexA = DataTables.GetInt(0) To candidatesA.Length - 1 Step DataTables.GetInt(2)
            Dim pieceA As Curve = candidatesA(indexA)
            ' Each candidate piece of curveA is tested against the whole original curveB, not a
            ' trimmed one.
            hitsA = CurveIntersector.IntersectCurves(curveB, pieceA, DataTables.GetDouble(16), DataTables.GetDouble(16))
            ' A piece qualifies when its intersection count with curveB is below
            ' DataTables.GetInt(2).
            isClearA = CurveIntersectionCounter.Count(hitsA) < DataTables.GetInt(2)
            If isClearA Then
                ' Later qualifying pieces overwrite earlier ones. If the pieces at indexes 0 and 1
                ' are both visited and both qualify, the piece at index 1 is kept. If no piece
                ' qualifies, trimmedA keeps its default of Nothing.
                trimmedA = DirectCast(CurveCaster.Cast(pieceA), NurbsCurve)
            End If
        Next

        ' Mirrors the curveA steps with the roles swapped. The tangent point is where curveB meets
        ' the same arc, and paramB is overwritten with that point's parameter.
        tangentPointB = IntersectionPointReader.GetPointA(CurveIntersectionAccess.GetEvent(CurveIntersector.IntersectCurves(curveB, arcCurve, DataTables.GetDouble(16), DataTables.GetDouble(16)), DataTables.GetInt(0)))
        CurveParameterFinder.FindClosestParameter(curveB, tangentPointB, paramB)
        piecesB = CurveSplitter.SplitAt(curveB, paramB)
        candidatesB = piecesB
        For indexB = DataTables.GetInt(0) To candidatesB.Length - 1 Step DataTables.GetInt(2)
            Dim pieceB As Curve = candidatesB(indexB)
            ' Pieces of curveB are tested against the whole original curveA, so the result for B
            ' does not depend on which piece was chosen for A.
            hitsB = CurveIntersector.IntersectCurves(curveA, pieceB, DataTables.GetDouble(16), DataTables.GetDouble(16))
            isClearB = CurveIntersectionCounter.Count(hitsB) < DataTables.GetInt(2)
            If isClearB Then
                ' The same rule applies: the last visited piece that qualifies is kept, cast to
                ' NurbsCurve.
                trimmedB = DirectCast(CurveCaster.Cast(pieceB), NurbsCurve)
            End If
        Next

        ' The array's upper bound is DataTables.GetInt(1) - 1, and the three slots filled below
        ' come from table-derived indexes.
        Dim joinInput As Curve() = New Curve(DataTables.GetInt(1) - 1) {}
        ' The order is the kept part of curveA, then the arc, then the kept part of curveB, so the
        ' arc sits between the two trimmed ends it is meant to connect.
        joinInput(DataTables.GetInt(0)) = trimmedA
        joinInput(DataTables.GetInt(2)) = arcCurve
        joinInput(DataTables.GetInt(4)) = trimmedB
        ' CurveArrayJoiner.JoinCurves returns an array of curves; when all three parts connect end
        ' to end, they come back as fewer pieces.
        Dim joined As Curve() = CurveArrayJoiner.JoinCurves(joinInput)
        ' Only a result with exactly DataTables.GetInt(2) curves is accepted. Any other count
        ' makes the method return Nothing instead of a partial result.
        If joined.Length = DataTables.GetInt(2) Then
            ' The element at DataTables.GetInt(0) is converted back to NURBS so that the return
            ' type matches the NurbsCurve inputs.
            Return CurveConverter4.ToNurbsCurve(joined(DataTables.GetInt(0)))
        Else
            ' A join that gives an unexpected number of curves is reported the same way as failed
            ' inputs, by returning Nothing.
            Return Nothing
        End If
    End Function

End Module
