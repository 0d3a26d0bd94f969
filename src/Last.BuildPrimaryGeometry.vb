' Builds the dimension annotations and edge curves of a Last from its control points.
' BuildPrimaryGeometry works on the points reached through Holder079 with a plane from
' CurveOptionFactory. BuildSecondaryGeometry repeats the same steps on Holder077, using the plane
' from UpperPlaneReader and the Upper setters and readers. Each method creates two dimensions
' between pairs of points, labels them with their formatted lengths, and then stores three
' straight edges as curves. The edges share endpoints, so they chain through the table entries 0,
' 2, 4 and 1 in that order.
Imports Rhino
Imports Rhino.Geometry

Partial Public Class Last

    ''' <summary>
    ''' Steps run in fixed order: plane and direction first, then the linear dimension, the side
    ''' dimension, and the base, front and back edges, each stored on Me through its setter.
    ''' </summary>
    Friend Function BuildPrimaryGeometry(doc As RhinoDoc) As Object
        Dim result As Object = Nothing
        Dim plane As Plane
        Dim direction As Vector3d
        Dim point As ControlPoint
        Dim edge As Line
        Dim startPoint As Point3d
        Dim endPoint As Point3d
        Dim guideStart As Point3d
        Dim offsetDistance As Double

        plane = CurveOptionFactory.CreatePlane()
        ' Both dimensions below use this one direction, so changing the plane source reorients
        ' both dimensions together.
        direction = FrameVectorCalc.GetVector(plane)

        ' Each lookup fetches the point list again from Holder079.GetValue(Me), and the index
        ' comes from DataTables.GetInt(2), not the literal 2.
        point = ControlPointFinder2.GetItem(ControlPointSelector.GetPoints(Holder079.GetValue(Me)), DataTables.GetInt(2))
        startPoint = ControlPointReader2.GetLocation(point)
        point = ControlPointFinder2.GetItem(ControlPointSelector.GetPoints(Holder079.GetValue(Me)), DataTables.GetInt(0))
        endPoint = ControlPointReader2.GetLocation(point)
        ' Offset scales with the Last, for example a scale of 2 and a table value of 5 give an
        ' offset of 10. It is recomputed the same way for the side dimension.
        offsetDistance = ScaleCalculator2.GetScale(Me) * DataTables.GetDouble(92)
        ' The guide line passed to ArrowGeometryFactory is built from the same two table entries,
        ' 2 and 0, as the measured span.
        point = ControlPointFinder2.GetItem(ControlPointSelector.GetPoints(Holder079.GetValue(Me)), DataTables.GetInt(2))
        guideStart = ControlPointReader2.GetLocation(point)
        point = ControlPointFinder2.GetItem(ControlPointSelector.GetPoints(Holder079.GetValue(Me)), DataTables.GetInt(0))
        LinearDimensionSetter.Assign(Me, ArrowGeometryFactory.Create(startPoint, endPoint, direction, offsetDistance, CurveFactory2.CreateLine(guideStart, ControlPointReader2.GetLocation(point))))
        ' Runs after the Assign above and reads the dimension back through LinearDimensionReader
        ' instead of keeping the created object. Its label is the formatted value from
        ' LinearLengthReader combined with string 78212.
        DrawingAttributeSetter.SetText(LinearDimensionReader.Read(Me), TextFormatter3.Format(NumberFormatter.FormatValue(LinearLengthReader.Read(Me)), StringTable.GetString(78212)))

        ' The side dimension spans entries 1 and 4, with the same direction, offset formula and
        ' guide-line pattern as the linear one.
        point = ControlPointFinder2.GetItem(ControlPointSelector.GetPoints(Holder079.GetValue(Me)), DataTables.GetInt(1))
        startPoint = ControlPointReader2.GetLocation(point)
        point = ControlPointFinder2.GetItem(ControlPointSelector.GetPoints(Holder079.GetValue(Me)), DataTables.GetInt(4))
        endPoint = ControlPointReader2.GetLocation(point)
        offsetDistance = ScaleCalculator2.GetScale(Me) * DataTables.GetDouble(92)
        point = ControlPointFinder2.GetItem(ControlPointSelector.GetPoints(Holder079.GetValue(Me)), DataTables.GetInt(1))
        guideStart = ControlPointReader2.GetLocation(point)
        point = ControlPointFinder2.GetItem(ControlPointSelector.GetPoints(Holder079.GetValue(Me)), DataTables.GetInt(4))
        SideDimensionSetter.Assign(Me, ArrowGeometryFactory.Create(startPoint, endPoint, direction, offsetDistance, CurveFactory2.CreateLine(guideStart, ControlPointReader2.GetLocation(point))))
        DrawingAttributeSetter.SetText(SideDimensionReader.Read(Me), TextFormatter3.Format(NumberFormatter.FormatValue(SideLengthReader.Read(Me)), StringTable.GetString(78212)))

        ' Base edge runs from entry 0 to entry 2. The front edge starts where it ends, and the
        ' back edge starts at the front edge's end.
        point = ControlPointFinder2.GetItem(ControlPointSelector.GetPoints(Holder079.GetValue(Me)), DataTables.GetInt(0))
        startPoint = ControlPointReader2.GetLocation(point)
        point = ControlPointFinder2.GetItem(ControlPointSelector.GetPoints(Holder079.GetValue(Me)), DataTables.GetInt(2))
        edge = New Line(startPoint, ControlPointReader2.GetLocation(point))
        BaseEdgeSetter.Assign(Me, CurveConverter2.ToCurve(edge))

        point = ControlPointFinder2.GetItem(ControlPointSelector.GetPoints(Holder079.GetValue(Me)), DataTables.GetInt(2))
        startPoint = ControlPointReader2.GetLocation(point)
        point = ControlPointFinder2.GetItem(ControlPointSelector.GetPoints(Holder079.GetValue(Me)), DataTables.GetInt(4))
        edge = New Line(startPoint, ControlPointReader2.GetLocation(point))
        ' The front edge's end at entry 4 is the start of the back edge below.
        FrontEdgeSetter.Assign(Me, CurveConverter2.ToCurve(edge))

        point = ControlPointFinder2.GetItem(ControlPointSelector.GetPoints(Holder079.GetValue(Me)), DataTables.GetInt(4))
        startPoint = ControlPointReader2.GetLocation(point)
        point = ControlPointFinder2.GetItem(ControlPointSelector.GetPoints(Holder079.GetValue(Me)), DataTables.GetInt(1))
        edge = New Line(startPoint, ControlPointReader2.GetLocation(point))
        ' Back edge ends at entry 1, the same point where the side dimension starts.
        BackEdgeSetter.Assign(Me, CurveConverter2.ToCurve(edge))

        Return result
    End Function

    ''' <summary>
    ''' Mirrors BuildPrimaryGeometry step for step, but reads points from Holder077, takes its plane
    ''' from UpperPlaneReader and writes through the Upper setters. A change to one method's table
    ''' entries or order has no effect on the other.
    ''' </summary>
    Friend Function BuildSecondaryGeometry(doc As RhinoDoc) As Object
        Dim result As Object = Nothing
        Dim plane As Plane
        Dim direction As Vector3d
        Dim point As ControlPoint
        Dim edge As Line
        Dim startPoint As Point3d
        Dim endPoint As Point3d
        Dim guideStart As Point3d
        Dim offsetDistance As Double

        ' The direction for both upper dimensions comes from the plane stored on Me, not from a
        ' newly created plane.
        plane = UpperPlaneReader.Read(Me)
        direction = FrameVectorCalc.GetVector(plane)

        point = ControlPointFinder2.GetItem(ControlPointSelector.GetPoints(Holder077.GetValue(Me)), DataTables.GetInt(2))
        startPoint = ControlPointReader2.GetLocation(point)
        point = ControlPointFinder2.GetItem(ControlPointSelector.GetPoints(Holder077.GetValue(Me)), DataTables.GetInt(0))
        endPoint = ControlPointReader2.GetLocation(point)
        ' Same scale-times-table-value offset as the primary dimensions, so upper and lower
        ' dimensions sit at equal distances from their spans.
        offsetDistance = ScaleCalculator2.GetScale(Me) * DataTables.GetDouble(92)
        point = ControlPointFinder2.GetItem(ControlPointSelector.GetPoints(Holder077.GetValue(Me)), DataTables.GetInt(2))
        guideStart = ControlPointReader2.GetLocation(point)
        point = ControlPointFinder2.GetItem(ControlPointSelector.GetPoints(Holder077.GetValue(Me)), DataTables.GetInt(0))
        UpperLinearDimensionSetter.Assign(Me, ArrowGeometryFactory.Create(startPoint, endPoint, direction, offsetDistance, CurveFactory2.CreateLine(guideStart, ControlPointReader2.GetLocation(point))))
        ' The label uses string 78234 instead of 78212, so upper lengths get their own text around
        ' the number.
        DrawingAttributeSetter.SetText(UpperLinearDimensionReader.Read(Me), TextFormatter3.Format(NumberFormatter.FormatValue(UpperLinearLengthReader.Read(Me)), StringTable.GetString(78234)))

        point = ControlPointFinder2.GetItem(ControlPointSelector.GetPoints(Holder077.GetValue(Me)), DataTables.GetInt(1))
        startPoint = ControlPointReader2.GetLocation(point)
        point = ControlPointFinder2.GetItem(ControlPointSelector.GetPoints(Holder077.GetValue(Me)), DataTables.GetInt(4))
        endPoint = ControlPointReader2.GetLocation(point)
        offsetDistance = ScaleCalculator2.GetScale(Me) * DataTables.GetDouble(92)
        point = ControlPointFinder2.GetItem(ControlPointSelector.GetPoints(Holder077.GetValue(Me)), DataTables.GetInt(1))
        guideStart = ControlPointReader2.GetLocation(point)
        point = ControlPointFinder2.GetItem(ControlPointSelector.GetPoints(Holder077.GetValue(Me)), DataTables.GetInt(4))
        UpperSideDimensionSetter.Assign(Me, ArrowGeometryFactory.Create(startPoint, endPoint, direction, offsetDistance, CurveFactory2.CreateLine(guideStart, ControlPointReader2.GetLocation(point))))
        DrawingAttributeSetter.SetText(UpperSideDimensionReader.Read(Me), TextFormatter3.Format(NumberFormatter.FormatValue(UpperSideLengthReader.Read(Me)), StringTable.GetString(78234)))

        ' The upper edges chain through entries 0, 2, 4 and 1 just as the primary edges do.
        point = ControlPointFinder2.GetItem(ControlPointSelector.GetPoints(Holder077.GetValue(Me)), DataTables.GetInt(0))
        startPoint = ControlPointReader2.GetLocation(point)
        point = ControlPointFinder2.GetItem(ControlPointSelector.GetPoints(Holder077.GetValue(Me)), DataTables.GetInt(2))
        edge = New Line(startPoint, ControlPointReader2.GetLocation(point))
        UpperBaseEdgeSetter.Assign(Me, CurveConverter2.ToCurve(edge))

        point = ControlPointFinder2.GetItem(ControlPointSelector.GetPoints(Holder077.GetValue(Me)), DataTables.GetInt(2))
        startPoint = ControlPointReader2.GetLocation(point)
        point = ControlPointFinder2.GetItem(ControlPointSelector.GetPoints(Holder077.GetValue(Me)), DataTables.GetInt(4))
        edge = New Line(startPoint, ControlPointReader2.GetLocation(point))
        UpperFrontEdgeSetter.Assign(Me, CurveConverter2.ToCurve(edge))

        point = ControlPointFinder2.GetItem(ControlPointSelector.GetPoints(Holder077.GetValue(Me)), DataTables.GetInt(4))
        startPoint = ControlPointReader2.GetLocation(point)
        point = ControlPointFinder2.GetItem(ControlPointSelector.GetPoints(Holder077.GetValue(Me)), DataTables.GetInt(1))
        edge = New Line(startPoint, ControlPointReader2.GetLocation(point))
        UpperBackEdgeSetter.Assign(Me, CurveConverter2.ToCurve(edge))

        Return result
    End Function

End Class
