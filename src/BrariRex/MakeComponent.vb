' Builds a component solid from a shank curve and adds it to a named layer. The shank curve is
' projected onto a horizontal plane at its bounding-box minimum and rebuilt. It is then offset
' toward the side chosen by comparing X centers, moved down and extruded into a capped brep. The
' brep is rotated about the origin and combined with a box whose height depends on the lowest
' point of the user's selected objects. The layer index is resolved before selection, so a missing
' layer aborts before the user is prompted.
Imports Rhino
Imports Rhino.Commands
Imports Rhino.DocObjects
Imports Rhino.Geometry
Imports Rhino.Input
Imports Rhino.Input.Custom
Imports System.Linq

Namespace BrariRex
    <CommandStyle(Style.ScriptRunner)>
    Public Class MakeComponent
        Inherits Command
        ''' <summary>
        ''' Keeps the newest constructed instance in the shared field that Instance returns.
        ''' </summary>
        Public Sub New()
            _instance = Me
        End Sub

        ''' <summary>Gets the only instance of the MakeComponent command.</summary>
        Public Shared ReadOnly Property Instance As MakeComponent
            Get
                Return _instance
            End Get
        End Property

        Private Shared _instance As MakeComponent
        Public Overrides ReadOnly Property EnglishName As String
            Get
                Return "MakeComponentShoemaker"
            End Get
        End Property

        Protected Overrides Function RunCommand(doc As RhinoDoc, mode As RunMode) As Result
            Dim shankCurve As Curve = Nothing
            Dim shankPlane As Plane
            Dim projectedCurve As Curve
            Dim rebuiltCurve As NurbsCurve
            Dim offsetCurve As Curve
            Dim extrudedSurface As Surface
            Dim componentBrep As Brep
            Dim selectedObjects As IEnumerable(Of RhinoObject)
            Dim cutBox As Box
            Dim resultBrep As Brep
            Dim bounds As BoundingBox
            Dim isOutside As Boolean
            Dim boxPoint As Point3d
            Dim isLower As Boolean

            If SingletonHolder471.IsActivated(SingletonHolder455.GetInstance()) = False Then
                SingletonHolder472.ShowActivation(SingletonHolder455.GetInstance())
                Return Result.Failure
            End If

            ' VB's And evaluates both sides. When both conditions hold, the command exits silently
            ' before the flag, panel or settings are touched.
            If SingletonHolder573.GetLogin(SingletonHolder455.GetInstance()) = StringTable.GetString(19204) And ObjectTypeChecks.IsEmpty(SingletonHolder456.GetLast(SingletonHolder455.GetInstance())) = False Then
                Exit Function
            End If

            SingletonHolder473.SetFlag(SingletonHolder455.GetInstance(), False)
            SingletonHolder475.SetEnabled(SingletonHolder474.GetPanel(SingletonHolder455.GetInstance().m_UserControl), True)
            If SingletonHolder477.HasMissingValues(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())) Then
                MsgBox(StringTable.GetString(19185), MsgBoxStyle.OkOnly, "Aborting")
                Return Result.Failure
            End If

            Dim lastData As Last = SingletonHolder456.GetLast(SingletonHolder455.GetInstance())
            Dim bottomData As Bottom = SingletonHolder535.GetBottom(SingletonHolder455.GetInstance())

            'Select the shank curve in the shoe shanks/uv layer.
            Dim enumSettings As New ObjectEnumeratorSettings()
            ObjectFilterSetter.SetFilter(enumSettings, "ShoeShanksUV")
            Dim shanksForDeformationID As List(Of Guid) = GuidListFactory.Create()
            ' Each curve on the filtered layer overwrites shankCurve, so the last curve enumerated
            ' wins; non-curve objects are skipped.
            For Each rhObj As RhinoObject In ObjectEnumeratorBuilder.GetObjects(DocumentAccess2.GetObjects(ShapeLookup.GetDocument(SingletonHolder455.GetInstance())), enumSettings)
                Dim curveGeometry As Curve = TryCast(DimensionCaster.GetGeometry(rhObj), Curve)
                If curveGeometry IsNot Nothing Then shankCurve = CurveConverter3.Duplicate(curveGeometry)
            Next
            If shankCurve Is Nothing Then
                MsgBox("No shank object(s) in shoe shanks/uv layer.", MsgBoxStyle.OkOnly, "Aborting")
                Return Result.Failure
            End If

            'Project the shank onto a horizontal plane and offset it.
            bounds = BoundingBoxFactory.GetBoundingBox(shankCurve, True)
            ' The plane is built at the minimum corner of the curve's bounding box and copied
            ' through Plane's copy constructor.
            shankPlane = New Plane(New Plane(BoundingBoxMin.GetMin(bounds), NullVectorSource.GetVector()))
            projectedCurve = CurveFactory.ProjectToPlane(shankCurve, shankPlane)
            ' The rebuild uses two table integers; the offset below uses the rebuilt curve, not
            ' the projection.
            rebuiltCurve = CurveOffsetter.Rebuild(projectedCurve, DataTables.GetInt(3), DataTables.GetInt(1), True)
            ' Only the first offset piece is kept; an empty result aborts the command.
            Dim offsetPieces = CurveOffsetHelper.Offset(rebuiltCurve, shankPlane, OffsetDistanceReader.GetDistance(bottomData), DataTables.GetDouble(16), CType(DataTables.GetInt(4), CurveOffsetCornerStyle))
            If offsetPieces Is Nothing OrElse offsetPieces.Length = 0 Then
                MsgBox("The shank curve could not be offset.", MsgBoxStyle.OkOnly, "Aborting")
                Return Result.Failure
            End If
            offsetCurve = offsetPieces(0)
            bounds = BoundingBoxFactory.GetBoundingBox(offsetCurve, True)
            boxPoint = BoundingBoxCurveReader.GetCenter(bounds)
            Dim offsetX As Double = PointXReader2.GetX(boxPoint)
            bounds = BoundingBoxFactory.GetBoundingBox(rebuiltCurve, True)
            boxPoint = BoundingBoxCurveReader.GetCenter(bounds)
            ' The chosen side is checked once. For example, if the rebuilt curve's center X is 10
            ' and the first offset's center X is 7, then 7 < 10, and the offset is redone with the
            ' distance negated. The second result is not compared again.
            isOutside = offsetX < PointXReader2.GetX(boxPoint)
            If isOutside Then
                offsetPieces = CurveOffsetHelper.Offset(rebuiltCurve, shankPlane, -OffsetDistanceReader.GetDistance(bottomData), DataTables.GetDouble(16), CType(DataTables.GetInt(4), CurveOffsetCornerStyle))
                If offsetPieces Is Nothing OrElse offsetPieces.Length = 0 Then
                    MsgBox("The shank curve could not be offset.", MsgBoxStyle.OkOnly, "Aborting")
                    Return Result.Failure
                End If
                offsetCurve = offsetPieces(0)
            End If

            'Move the offset curve down and extrude it into a closed brep.
            SurfaceSetter.Translate(offsetCurve, New Vector3d(DataTables.GetDouble(13), DataTables.GetDouble(13), -BottomOffsetReader.GetOffset(bottomData)))
            extrudedSurface = SurfaceExtruder.Extrude(offsetCurve, New Vector3d(DataTables.GetDouble(13), DataTables.GetDouble(13), -ExtrusionHeightReader.GetHeight(bottomData)))
            ' The same table tolerance is used for the offsets and for capping planar holes.
            componentBrep = BrepCapper.CapPlanarHoles(BrepSelector2.ToBrep(extrudedSurface), DataTables.GetDouble(16))

            Dim attributes As New ObjectAttributes()
            Dim layerIndex As Integer
            ' Any exception from the layer lookup, not only a missing layer, becomes the abort
            ' message.
            Try
                layerIndex = LayerIndexReader.GetIndex(LayerFinder.Find(DocumentAccess3.GetLayers(doc), StringTable.GetString(18811)))
            Catch ex As Exception
                MsgBox(StringTable.GetString(18800), MsgBoxStyle.OkOnly, "Aborting")
                Return Result.Failure
            End Try

            CommandPrompt2.SetPrompt(StringTable.GetString(18591), False)
            ' Selected objects are read after the prompt is set, without any interactive picking
            ' in this method.
            selectedObjects = SelectedObjectsReader.GetSelected(DocumentAccess2.GetObjects(doc), False, False)
            ' Nothing or an empty sequence aborts.
            If selectedObjects Is Nothing OrElse Not selectedObjects.Any() Then
                MsgBox(StringTable.GetString(18629), MsgBoxStyle.OkOnly, "Aborting")
                Return Result.Failure
            End If

            Dim objects As List(Of RhinoObject) = RhinoObjectListFactory.Create()
            For Each selected As RhinoObject In selectedObjects
                RhinoObjectListAdder.Add(objects, selected)
            Next

            'Find the lowest point of the selected objects.
            Dim lowestZ As Double = DataTables.GetDouble(17)
            For Each item As RhinoObject In objects
                bounds = BoundingBoxFactory.GetBoundingBox(DimensionCaster.GetGeometry(item), True)
                boxPoint = BoundingBoxMin.GetMin(bounds)
                isLower = CoordinateZ.GetZ(boxPoint) < lowestZ
                If isLower Then
                    bounds = BoundingBoxFactory.GetBoundingBox(DimensionCaster.GetGeometry(item), True)
                    boxPoint = BoundingBoxMin.GetMin(bounds)
                    lowestZ = CoordinateZ.GetZ(boxPoint)
                End If
            Next

            ' The rotation uses a table angle about the origin and changes componentBrep in place
            ' before the combine.
            Dim rotation As Transform = RotationFactory.Create(DataTables.GetDouble(18), UnitVectorProvider.GetVector(), OriginProvider.GetOrigin())
            BrepEditor.Transform(componentBrep, rotation)
            ' The box plane sits at a table Z with the NullVectorSource normal. X and Y use the
            ' same interval, and Z spans from a table value up to lowestZ plus the upper X/Y
            ' bound.
            cutBox = New Box(New Plane(New Point3d(DataTables.GetDouble(13), DataTables.GetDouble(13), DataTables.GetDouble(19)), NullVectorSource.GetVector()), New Interval(DataTables.GetDouble(19), DataTables.GetDouble(20)), New Interval(DataTables.GetDouble(19), DataTables.GetDouble(20)), New Interval(DataTables.GetDouble(13), lowestZ + DataTables.GetDouble(20)))
            resultBrep = BrepCombiner.Combine(doc, componentBrep, BoxBrepConverter.ToBrep(cutBox), False, False)
            ' The layer found earlier and a name from the string table are set on the attributes
            ' before the brep is added.
            AttributeSetter.SetLayerIndex(attributes, layerIndex)
            AttributeNameSetter.SetName(attributes, StringTable.GetString(18463))
            Dim objectId As Guid = MeshBuilder.Add(DocumentAccess2.GetObjects(doc), resultBrep, attributes)
            ' The views are redrawn after the add; the returned object id is not used afterward.
            SingletonHolder572.Redraw(SingletonHolder531.GetViews(doc))
            Return Result.Success
        End Function
    End Class
End Namespace
