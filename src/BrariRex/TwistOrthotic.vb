' Twists the active insert's guide curves in two stages and then rebuilds the insert. The four
' layers of the active Last are joined into one brep, and MorphExtendTrimCurve extends and trims
' every morphed curve against it. The first twist's axis is parallel to X and starts from a Last
' point chosen by comparing the entered width with a table value. The second axis follows the toe
' direction. Each of the thirteen curves passes through the first twist, then the second. The
' offsets are then rebuilt and the insert's brep is added; if it is valid, the active foot is
' twisted by the first morph only and added again.
Imports Rhino
Imports Rhino.DocObjects
Imports Rhino.Commands
Imports Rhino.Geometry
Imports Rhino.Geometry.Morphs

Namespace BrariRex
    <System.Runtime.InteropServices.Guid("fe249050-3316-4551-a457-3c59f4c34868")>
    Public Class TwistOrthotic
        Inherits Command
        Public Sub New()
            ' Rhino only creates one instance of each command class defined in a
            ' plug-in, so it is safe to store a refence in a static property.
            _instance = Me
        End Sub

        ''' <summary>
        ''' Set by the constructor; stays Nothing until Rhino has created the command.
        ''' </summary>
        Private Shared _instance As TwistOrthotic
        Public Shared ReadOnly Property Instance As TwistOrthotic
            Get
                Return _instance
            End Get
        End Property

        Public Overrides ReadOnly Property EnglishName As String
            Get
                Return StringTable.GetString(10593)
            End Get
        End Property

        Protected Overrides Function RunCommand(doc As RhinoDoc, mode As RunMode) As Result
            ' When the licence check fails, InitializeLicense runs and the command ends without
            ' changing the document.
            If SingletonHolder471.IsLicensed(SingletonHolder455.GetPlugIn()) = False Then

                SingletonHolder472.InitializeLicense(SingletonHolder455.GetPlugIn())

                Return Result.Failure
            End If

            ' The viewport and button state change before the orthotic-count check, so they
            ' persist even when that check fails.
            SingletonHolder473.SetAdvancedViewportOn(SingletonHolder455.GetPlugIn(), False)
            SingletonHolder475.SetEnabled(SingletonHolder474.GetResumeButton(SingletonHolder455.GetPlugIn().m_UserControl), True)

            If SingletonHolder477.HasInvalidOrthoticCount(SingletonHolder476.GetActiveDocumentSettings(SingletonHolder455.GetPlugIn())) Then
                SingletonHolder478.ShowMessage(StringTable.GetString(10416), MsgBoxStyle.OkOnly, StringTable.GetString(10389))
                Return Result.Failure
            End If

            Dim ActiveOrthotic As Last = SingletonHolder456.GetActiveLast(SingletonHolder455.GetPlugIn())
            Dim ActiveInsert As Insert = SingletonHolder457.GetActiveInsert(SingletonHolder455.GetPlugIn())
            Dim ActiveDocumentSettings As DocumentSettings = SingletonHolder476.GetActiveDocumentSettings(SingletonHolder455.GetPlugIn())
            Dim origWidth As Double = IntTable.GetDouble(13)
            ' Each value starts at a table default and is handed to GetNumber under its own
            ' prompt: width, length, hallux-cut angle, then mid height.
            SingletonHolder459.GetNumber(StringTable.GetString(10441), False, origWidth)
            Dim length As Double = IntTable.GetDouble(54)
            SingletonHolder459.GetNumber(StringTable.GetString(10171), False, length)
            Dim AngleHalluxCut As Double = IntTable.GetDouble(13)
            SingletonHolder459.GetNumber(StringTable.GetString(10133), False, AngleHalluxCut)
            Dim midHeight As Double = IntTable.GetDouble(61)
            SingletonHolder459.GetNumber(StringTable.GetString(10189), False, midHeight)
            Const Num As Integer = 4
            Dim Orthotic(Num - 1) As Brep

            Orthotic(0) = HalluxLayerReader.GetLayer(ActiveOrthotic)
            Orthotic(1) = ArchLayerReader.GetLayer(ActiveOrthotic)
            Orthotic(2) = TopLayerReader.GetLayer(ActiveOrthotic)
            Orthotic(3) = HeelLayerReader.GetLayer(ActiveOrthotic)
            ' Only the first result of the join is used. The four layers must therefore join into
            ' one brep, or the other pieces are not used as a trim boundary.
            Dim joinedOrthotic As Brep = BrepJoiner.Join(Orthotic, IntTable.GetDouble(21))(0)

            Dim RhinoTwist As New TwistSpaceMorph()
            Dim p1 As Point3d
            Dim p2 As Point3d
            Dim LoftToeRhinoTwist As TwistSpaceMorph
            Dim toeDirection As Vector3d
            Dim xform As Transform
            Dim activeFoot As Foot

            ' The entered width picks which Last point anchors the axis. p2 is that point, and p1
            ' shares its Y and Z but is shifted in X by halfWidth × length ÷ a table value. The
            ' axis is therefore parallel to X, and its length grows with both the half width and
            ' the length.
            If origWidth < IntTable.GetDouble(13) Then
                p1 = New Point3d(PointXReader2.GetX(LastPointReaderA.GetPoint(ActiveOrthotic)) - SingletonHolder468.GetHalfWidth(ActiveOrthotic) * length / IntTable.GetDouble(0),
                                 PointYReader2.GetY(LastPointReaderA.GetPoint(ActiveOrthotic)),
                                 CoordinateZ.GetZ(LastPointReaderA.GetPoint(ActiveOrthotic)))
                p2 = New Point3d(PointXReader2.GetX(LastPointReaderA.GetPoint(ActiveOrthotic)),
                                 PointYReader2.GetY(LastPointReaderA.GetPoint(ActiveOrthotic)),
                                 CoordinateZ.GetZ(LastPointReaderA.GetPoint(ActiveOrthotic)))
            Else
                p1 = New Point3d(PointXReader2.GetX(LastPointReaderB.GetPoint(ActiveOrthotic)) - SingletonHolder468.GetHalfWidth(ActiveOrthotic) * length / IntTable.GetDouble(0),
                                 PointYReader2.GetY(LastPointReaderB.GetPoint(ActiveOrthotic)),
                                 CoordinateZ.GetZ(LastPointReaderB.GetPoint(ActiveOrthotic)))
                p2 = New Point3d(PointXReader2.GetX(LastPointReaderB.GetPoint(ActiveOrthotic)),
                                 PointYReader2.GetY(LastPointReaderB.GetPoint(ActiveOrthotic)),
                                 CoordinateZ.GetZ(LastPointReaderB.GetPoint(ActiveOrthotic)))
            End If

            ' The axis is also added as a line, so each run leaves it in the document.
            LineAdder.AddLine(DocumentAccess2.GetObjects(doc), New Line(p1, p2))

            TwistAxisSetter.SetAxis(RhinoTwist, New Line(p1, p2))
            ' Both flags are cleared. The second value is the entered width scaled by the ratio of
            ' two table values, so doubling the width doubles the twist amount.
            TwistFlagSetterA.SetValue(RhinoTwist, False)
            TwistFlagSetterB.SetValue(RhinoTwist, False)
            TwistValueSetterA.SetValue(RhinoTwist, IntTable.GetDouble(14))
            TwistValueSetterB.SetValue(RhinoTwist, origWidth * IntTable.GetDouble(31) / IntTable.GetDouble(32))

            ' Each of these thirteen curves is read, passed through MorphExtendTrimCurve and
            ' written back. CType needs each result to be a NurbsCurve. A Nothing result is stored
            ' as Nothing.
            HalluxVerticalSetter.SetValue(ActiveInsert, CType(MorphExtendTrimCurve(RhinoTwist, HalluxVerticalGetter.GetValue(ActiveInsert), joinedOrthotic), NurbsCurve))
            LatArchNoTopSetter.SetValue(ActiveInsert, CType(MorphExtendTrimCurve(RhinoTwist, LatArchNoTopGetter.GetValue(ActiveInsert), joinedOrthotic), NurbsCurve))
            PtHeelSetter.SetValue(ActiveInsert, CType(MorphExtendTrimCurve(RhinoTwist, PtHeelGetter.GetValue(ActiveInsert), joinedOrthotic), NurbsCurve))
            LatHeelNoTopSetter.SetValue(ActiveInsert, CType(MorphExtendTrimCurve(RhinoTwist, LatHeelNoTopGetter.GetValue(ActiveInsert), joinedOrthotic), NurbsCurve))
            MedialSutureLineSetter.SetValue(ActiveInsert, CType(MorphExtendTrimCurve(RhinoTwist, MedialSutureLineGetter.GetValue(ActiveInsert), joinedOrthotic), NurbsCurve))
            MedRaySetter.SetValue(ActiveInsert, CType(MorphExtendTrimCurve(RhinoTwist, MedRayGetter.GetValue(ActiveInsert), joinedOrthotic), NurbsCurve))
            HallPt2Setter.SetValue(ActiveInsert, CType(MorphExtendTrimCurve(RhinoTwist, HallPt2Getter.GetValue(ActiveInsert), joinedOrthotic), NurbsCurve))
            PtM5Setter.SetValue(ActiveInsert, CType(MorphExtendTrimCurve(RhinoTwist, PtM5Getter.GetValue(ActiveInsert), joinedOrthotic), NurbsCurve))
            HallMidSetter.SetValue(ActiveInsert, CType(MorphExtendTrimCurve(RhinoTwist, HallMidGetter.GetValue(ActiveInsert), joinedOrthotic), NurbsCurve))
            PtDipArchSetter.SetValue(ActiveInsert, CType(MorphExtendTrimCurve(RhinoTwist, PtDipArchGetter.GetValue(ActiveInsert), joinedOrthotic), NurbsCurve))
            LtnarchSetter.SetValue(ActiveInsert, CType(MorphExtendTrimCurve(RhinoTwist, LtnarchGetter.GetValue(ActiveInsert), joinedOrthotic), NurbsCurve))
            LateralCurveSetter.SetValue(ActiveInsert, CType(MorphExtendTrimCurve(RhinoTwist, LateralCurveGetter.GetValue(ActiveInsert), joinedOrthotic), NurbsCurve))
            TrimToeSplineSetter.SetValue(ActiveInsert, CType(MorphExtendTrimCurve(RhinoTwist, TrimToeSplineGetter.GetValue(ActiveInsert), joinedOrthotic), NurbsCurve))

            ' A separate morph is used for the toe, so the first one keeps its axis and amount for
            ' the foot twist below.
            LoftToeRhinoTwist = New TwistSpaceMorph()
            ' toeDirection runs from the toe's anchor to its point. p1 moves along it without
            ' unitizing, so its shift also scales with the anchor-to-toe length; for a length of 2
            ' it moves 2 × halfWidth × midHeight ÷ the table value. p2 moves along the unit
            ' vector, so its shift depends only on the half width.
            toeDirection = CurveFactory2.Create(AnchorPointReader.GetAnchor(LastToeReader.GetToe(ActiveOrthotic)), PointReader.GetPoint(LastToeReader.GetToe(ActiveOrthotic)))
            VectorZeroTest.Check(toeDirection)
            p1 = PointReader.GetPoint(LastToeReader.GetToe(ActiveOrthotic))
            xform = TransformFactory.Translation(VectorScaler3.Scale(SingletonHolder468.GetHalfWidth(ActiveOrthotic) * midHeight / IntTable.GetDouble(0), toeDirection))
            PointNudger.Transform(p1, xform)
            p2 = PointReader.GetPoint(LastToeReader.GetToe(ActiveOrthotic))
            xform = TransformFactory.Translation(VectorScaler3.Scale(SingletonHolder468.GetHalfWidth(ActiveOrthotic) * IntTable.GetDouble(33), VectorUnitizer.Unitize(toeDirection)))
            PointNudger.Transform(p2, xform)
            LineAdder.AddLine(DocumentAccess2.GetObjects(doc), New Line(p1, p2))

            TwistAxisSetter.SetAxis(LoftToeRhinoTwist, New Line(p1, p2))
            TwistFlagSetterA.SetValue(LoftToeRhinoTwist, False)
            TwistFlagSetterB.SetValue(LoftToeRhinoTwist, False)
            TwistValueSetterA.SetValue(LoftToeRhinoTwist, IntTable.GetDouble(14))
            ' The toe twist follows AngleHalluxCut by the same table ratio used for the width.
            TwistValueSetterB.SetValue(LoftToeRhinoTwist, AngleHalluxCut * IntTable.GetDouble(31) / IntTable.GetDouble(32))

            ' This pass starts from the curves the first twist just wrote, so the two twists
            ' compound. Each curve is extended and trimmed again against the untwisted joined
            ' brep.
            HalluxVerticalSetter.SetValue(ActiveInsert, CType(MorphExtendTrimCurve(LoftToeRhinoTwist, HalluxVerticalGetter.GetValue(ActiveInsert), joinedOrthotic), NurbsCurve))
            LatArchNoTopSetter.SetValue(ActiveInsert, CType(MorphExtendTrimCurve(LoftToeRhinoTwist, LatArchNoTopGetter.GetValue(ActiveInsert), joinedOrthotic), NurbsCurve))
            PtHeelSetter.SetValue(ActiveInsert, CType(MorphExtendTrimCurve(LoftToeRhinoTwist, PtHeelGetter.GetValue(ActiveInsert), joinedOrthotic), NurbsCurve))
            LatHeelNoTopSetter.SetValue(ActiveInsert, CType(MorphExtendTrimCurve(LoftToeRhinoTwist, LatHeelNoTopGetter.GetValue(ActiveInsert), joinedOrthotic), NurbsCurve))
            MedialSutureLineSetter.SetValue(ActiveInsert, CType(MorphExtendTrimCurve(LoftToeRhinoTwist, MedialSutureLineGetter.GetValue(ActiveInsert), joinedOrthotic), NurbsCurve))
            MedRaySetter.SetValue(ActiveInsert, CType(MorphExtendTrimCurve(LoftToeRhinoTwist, MedRayGetter.GetValue(ActiveInsert), joinedOrthotic), NurbsCurve))
            HallPt2Setter.SetValue(ActiveInsert, CType(MorphExtendTrimCurve(LoftToeRhinoTwist, HallPt2Getter.GetValue(ActiveInsert), joinedOrthotic), NurbsCurve))
            PtM5Setter.SetValue(ActiveInsert, CType(MorphExtendTrimCurve(LoftToeRhinoTwist, PtM5Getter.GetValue(ActiveInsert), joinedOrthotic), NurbsCurve))
            HallMidSetter.SetValue(ActiveInsert, CType(MorphExtendTrimCurve(LoftToeRhinoTwist, HallMidGetter.GetValue(ActiveInsert), joinedOrthotic), NurbsCurve))
            PtDipArchSetter.SetValue(ActiveInsert, CType(MorphExtendTrimCurve(LoftToeRhinoTwist, PtDipArchGetter.GetValue(ActiveInsert), joinedOrthotic), NurbsCurve))
            LtnarchSetter.SetValue(ActiveInsert, CType(MorphExtendTrimCurve(LoftToeRhinoTwist, LtnarchGetter.GetValue(ActiveInsert), joinedOrthotic), NurbsCurve))
            LateralCurveSetter.SetValue(ActiveInsert, CType(MorphExtendTrimCurve(LoftToeRhinoTwist, LateralCurveGetter.GetValue(ActiveInsert), joinedOrthotic), NurbsCurve))
            TrimToeSplineSetter.SetValue(ActiveInsert, CType(MorphExtendTrimCurve(LoftToeRhinoTwist, TrimToeSplineGetter.GetValue(ActiveInsert), joinedOrthotic), NurbsCurve))

            ' Offsets are rebuilt only after both twists have written their curves. The lift-top
            ' offset runs only when the Last's RemoveLiftTop flag is set.
            OffsetSplineRecalculator.Recalculate(ActiveInsert, doc, joinedOrthotic)
            ToeStrainOffsetter.Offset(ActiveInsert, doc)

            If FlagSettingsReader.GetRemoveLiftTop(ActiveOrthotic) Then
                LiftTopOffsetter.Offset(ActiveInsert, doc)
            End If

            ' The brep is added before the geometry check, so an invalid result still appears in
            ' the document alongside the message.
            BrepAdder.AddBrep(DocumentAccess2.GetObjects(doc), BrepConverter.ToBrep(ActiveInsert))
            ' Both branches end with Success; invalid geometry only produces a message.
            If GeometryChecks.IsValid(InsertGeometryReader.GetGeometry(ActiveInsert)) = False Then
                SingletonHolder478.ShowMessage(StringTable.GetString(10047), MsgBoxStyle.OkOnly, StringTable.GetString(10389))
            Else
                activeFoot = SingletonHolder479.GetActiveFoot(SingletonHolder455.GetPlugIn())
                ' The foot is processed only when its id is not Guid.Empty.
                If GuidComparer.AreEqual(FootIdReader.GetId(activeFoot), Guid.Empty) = False Then

                    ' Only the first twist is applied to the foot; the toe twist is not.
                    SpaceMorphApplier.Morph(RhinoTwist, FootGeometryReader.GetGeometry(activeFoot))

                    ' ObjectAddOperator is called with the old id before the twisted geometry is
                    ' added again. The new id returned by ObjectAdder then replaces the old one on
                    ' the foot.
                    ObjectAddOperator.Apply(DocumentAccess2.GetObjects(doc), FootIdReader.GetId(activeFoot), True)

                    ' The attributes are read through late binding, and one member named in the
                    ' string table is set before the cast to ObjectAttributes. The foot is added
                    ' to the document from ShapeLookup, not to doc.
                    Dim attributes As Object = DynamicValueHelper.GetValue(AttributesReader.GetAttributes(SingletonHolder476.GetActiveDocumentSettings(SingletonHolder455.GetPlugIn())))
                    ComCommandInvoker.SetMember(attributes, Nothing, StringTable.GetString(9988), New Object() {StringTable.GetString(10009)}, Nothing, Nothing)
                    FootIdWriter.SetId(activeFoot, ObjectAdder.Add(DocumentAccess2.GetObjects(ShapeLookup.GetDocument(SingletonHolder455.GetPlugIn())), FootGeometryReader.GetGeometry(activeFoot), CType(attributes, ObjectAttributes)))

                End If

                SingletonHolder572.Redraw(SingletonHolder531.GetViews(doc))
                Return Result.Success
            End If
            Return Result.Success
        End Function

        ''' <summary>
        ''' Twists the curve, extends both ends, splits it on the brep, and returns the piece whose
        ''' sample point lies nearest the sample taken before extension. Returns Nothing when no
        ''' piece is within the starting threshold, or when the curve is Nothing.
        ''' </summary>
        Public Function MorphExtendTrimCurve(TSM As TwistSpaceMorph, curve As Rhino.Geometry.Curve, BLNoTopOrBottom As Brep) As Rhino.Geometry.Curve
            Dim toeTipPoint As Point3d
            Dim toeSplineCurve As Rhino.Geometry.Curve()
            Dim ToeSplineMorphCurve As Rhino.Geometry.Curve = Nothing
            Dim ClosestParamater As Double
            Dim ClosestDistance As Double

            ' A Nothing curve is returned at once, before any morph.
            If curve Is Nothing Then Return Nothing
            SpaceMorphApplier.Morph(TSM, curve)
            ' The sample is taken after the twist but before the extension. Each split piece below
            ' is sampled with the same length-divided-by-table parameter, so the two samples are
            ' comparable.
            toeTipPoint = CurveParameterPoint.PointAt(curve, CurveLengthCalculator.GetLength(curve) / IntTable.GetDouble(1))
            'extend as necessary
            curve = CurveExtender.Extend(curve, CurveEnd.Both, ScaleCalculator.GetScale(SingletonHolder479.GetActiveFoot(SingletonHolder455.GetPlugIn())) * IntTable.GetDouble(8), CurveExtensionStyle.Smooth)
            toeSplineCurve = CurveIntersectSplitter.Split(curve, BLNoTopOrBottom, IntTable.GetDouble(16))
            ' The threshold starts at a table value, so a piece at least this far away is never
            ' chosen. The test is strict, so on equal distances the earlier piece wins.
            ClosestParamater = IntTable.GetInt(37)

            For Each splitCurve As Rhino.Geometry.Curve In toeSplineCurve
                ClosestDistance = PointDistance.Distance(CurveParameterPoint.PointAt(splitCurve, CurveLengthCalculator.GetLength(splitCurve) / IntTable.GetDouble(1)), toeTipPoint)
                If ClosestDistance < ClosestParamater Then
                    ToeSplineMorphCurve = splitCurve
                    ' The bar is lowered to this piece's distance.
                    ClosestParamater = ClosestDistance
                End If
            Next
            ' If the split gives no pieces, or none passes the threshold, Nothing is returned.
            Return ToeSplineMorphCurve
        End Function
    End Class
End Namespace
