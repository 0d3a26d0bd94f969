' Builds a set of dimension-style drawing objects for the instance from previously stored points
' and control-point lists. It first derives a construction plane and a shared direction vector. It
' then creates arrow geometries with text labels and straight curves between chosen control
' points, and finishes with one annotation placed on a curve. Every input is read through accessor
' objects that take Me, so Holder292, Holder293, Holder296, Holder297, Holder301, Holder303 and
' Holder307 must already hold values. Control runs straight through with no branches; each result
' goes into a SelfHolder slot and the function returns Nothing.
Imports Rhino
Imports Rhino.Commands
Imports Rhino.Geometry
Imports Rhino.Input
Imports Rhino.Input.Custom
Imports Rhino.DocObjects
Partial Public Class Last

    ''' <summary>
    ''' Produces its results only as side effects on the instance's SelfHolder104 to SelfHolder131
    ''' slots. The doc argument is used once, to build the document wrapper that the final
    ''' annotation is created in.
    ''' </summary>
    Friend Function AddDimensions(doc As RhinoDoc) As Object
        ' Rhino's three-point Plane constructor takes the Holder292 point as origin, aims the X
        ' axis toward the Holder293 point and uses the anchor point read from Holder303 to fix the
        ' Y side. The three points therefore must not be collinear for the plane to be valid.
        Dim pln As New Plane(PointReader.ReadPoint(Holder292.GetValue(Me)), PointReader.ReadPoint(Holder293.GetValue(Me)), AnchorPointReader.ReadPoint(Holder303.GetValue(Me)))
        ' The vector derived from the plane is passed as the direction to every arrow created
        ' below, so all arrows share one orientation.
        Dim dir As Vector3d = FrameVectorCalc.Compute(pln)
        ' The table value at index 21 goes in X and the value at index 13 fills both Y and Z. The
        ' second vector passed to Apply follows the same pattern with index 21 moved to Z.
        Dim tempdir As New Vector3d(DataTables.GetDouble(21), DataTables.GetDouble(13), DataTables.GetDouble(13))
        VectorMath.Apply(tempdir, VectorSource.GetValue(Me), New Vector3d(DataTables.GetDouble(13), DataTables.GetDouble(13), DataTables.GetDouble(21)))
        ' The combined vector is used only to place the first text point of the closing
        ' annotation.
        Dim dirset As Vector3d = CrossProductCalculator.Compute(dir, tempdir)

        Dim mp, T, TP1, TP2 As Point3d

        ' Keeps the X and Y of the Holder292 point and replaces its Z with table value 13. For
        ' example, a point (3, 4, 7) gives mp = (3, 4, v), where v is that table value, so the
        ' arrow spans the point's height difference to that level.
        mp = New Point3d(PointXReader2.GetX(PointReader.ReadPoint(Holder292.GetValue(Me))), PointYReader2.GetY(PointReader.ReadPoint(Holder292.GetValue(Me))), DataTables.GetDouble(13))
        ' The factory receives the start point, mp, the shared direction, an offset taken from
        ' table value 13, and a curve running from mp back to the start point; the arrow is stored
        ' in SelfHolder104.
        SelfHolder104.SetValue(Me, ArrowGeometryFactory.Create(PointReader.ReadPoint(Holder292.GetValue(Me)), mp, dir, DataTables.GetDouble(13), CurveFactory2.Create(mp, PointReader.ReadPoint(Holder292.GetValue(Me)))))
        ' The label is the value from ObjectIdProvider passed through SingletonHolder464 with
        ' table integer 2, then formatted. Every label in this method uses that same table
        ' integer.
        DrawingAttributeSetter.Apply(SelfHolder105.GetValue(Me), NumberFormatter.Format(SingletonHolder464.Compute(ObjectIdProvider.GetValue(Me), DataTables.GetInt(2))))

        ' Repeats the vertical-arrow pattern for the Holder293 point, writing the arrow to
        ' SelfHolder106 and its label to SelfHolder107.
        mp = New Point3d(PointXReader2.GetX(PointReader.ReadPoint(Holder293.GetValue(Me))), PointYReader2.GetY(PointReader.ReadPoint(Holder293.GetValue(Me))), DataTables.GetDouble(13))
        SelfHolder106.SetValue(Me, ArrowGeometryFactory.Create(PointReader.ReadPoint(Holder293.GetValue(Me)), mp, dir, DataTables.GetDouble(13), CurveFactory2.Create(mp, PointReader.ReadPoint(Holder293.GetValue(Me)))))
        DrawingAttributeSetter.Apply(SelfHolder107.GetValue(Me), NumberFormatter.Format(SingletonHolder464.Compute(ObjectIdProviderAlt.GetValue(Me), DataTables.GetInt(2))))

        ' Spans control points 2 and 0 of Holder301, chosen through table integer indices. The
        ' offset is the negated product of ScaleCalculator2 and table value 92, so these arrows
        ' sit opposite to the Holder303 arrows, which use the positive product. The control points
        ' are selected and found again for each argument rather than cached.
        SelfHolder108.SetValue(Me, ArrowGeometryFactory.Create(ControlPointReader2.ReadLocation(ControlPointFinder2.Find(ControlPointSelector.SelectPoints(Holder301.GetValue(Me)), DataTables.GetInt(2))), ControlPointReader2.ReadLocation(ControlPointFinder2.Find(ControlPointSelector.SelectPoints(Holder301.GetValue(Me)), DataTables.GetInt(0))), dir, -ScaleCalculator2.Compute(Me) * DataTables.GetDouble(92), CurveFactory2.Create(ControlPointReader2.ReadLocation(ControlPointFinder2.Find(ControlPointSelector.SelectPoints(Holder301.GetValue(Me)), DataTables.GetInt(2))), ControlPointReader2.ReadLocation(ControlPointFinder2.Find(ControlPointSelector.SelectPoints(Holder301.GetValue(Me)), DataTables.GetInt(0))))))
        ' The label is the formatted number followed by string 78048. The same suffix is used on
        ' every arrow label built from control points.
        DrawingAttributeSetter.Apply(SelfHolder109.GetValue(Me), TextFormatter3.Join(NumberFormatter.Format(SingletonHolder464.Compute(TagSourceH.GetValue(Me), DataTables.GetInt(2))), StringTable.GetString(78048)))

        ' Same construction for control points 1 and 4 of Holder301.
        SelfHolder110.SetValue(Me, ArrowGeometryFactory.Create(ControlPointReader2.ReadLocation(ControlPointFinder2.Find(ControlPointSelector.SelectPoints(Holder301.GetValue(Me)), DataTables.GetInt(1))), ControlPointReader2.ReadLocation(ControlPointFinder2.Find(ControlPointSelector.SelectPoints(Holder301.GetValue(Me)), DataTables.GetInt(4))), dir, -ScaleCalculator2.Compute(Me) * DataTables.GetDouble(92), CurveFactory2.Create(ControlPointReader2.ReadLocation(ControlPointFinder2.Find(ControlPointSelector.SelectPoints(Holder301.GetValue(Me)), DataTables.GetInt(1))), ControlPointReader2.ReadLocation(ControlPointFinder2.Find(ControlPointSelector.SelectPoints(Holder301.GetValue(Me)), DataTables.GetInt(4))))))
        DrawingAttributeSetter.Apply(SelfHolder111.GetValue(Me), TextFormatter3.Join(NumberFormatter.Format(SingletonHolder464.Compute(TagSourceI.GetValue(Me), DataTables.GetInt(2))), StringTable.GetString(78048)))

        ' The three segments run 0 to 2, 2 to 4 and 4 to 1. They chain end to start into one
        ' connected path across the same control points the two arrows measure, but each segment
        ' is stored in its own slot.
        SelfHolder112.SetValue(Me, CurveConverter2.Convert(New Line(ControlPointReader2.ReadLocation(ControlPointFinder2.Find(ControlPointSelector.SelectPoints(Holder301.GetValue(Me)), DataTables.GetInt(0))), ControlPointReader2.ReadLocation(ControlPointFinder2.Find(ControlPointSelector.SelectPoints(Holder301.GetValue(Me)), DataTables.GetInt(2))))))
        SelfHolder113.SetValue(Me, CurveConverter2.Convert(New Line(ControlPointReader2.ReadLocation(ControlPointFinder2.Find(ControlPointSelector.SelectPoints(Holder301.GetValue(Me)), DataTables.GetInt(2))), ControlPointReader2.ReadLocation(ControlPointFinder2.Find(ControlPointSelector.SelectPoints(Holder301.GetValue(Me)), DataTables.GetInt(4))))))
        SelfHolder114.SetValue(Me, CurveConverter2.Convert(New Line(ControlPointReader2.ReadLocation(ControlPointFinder2.Find(ControlPointSelector.SelectPoints(Holder301.GetValue(Me)), DataTables.GetInt(4))), ControlPointReader2.ReadLocation(ControlPointFinder2.Find(ControlPointSelector.SelectPoints(Holder301.GetValue(Me)), DataTables.GetInt(1))))))

        ' Mirrors the Holder301 arrows on Holder303's control points, using the positive offset.
        SelfHolder115.SetValue(Me, ArrowGeometryFactory.Create(ControlPointReader2.ReadLocation(ControlPointFinder2.Find(ControlPointSelector.SelectPoints(Holder303.GetValue(Me)), DataTables.GetInt(2))), ControlPointReader2.ReadLocation(ControlPointFinder2.Find(ControlPointSelector.SelectPoints(Holder303.GetValue(Me)), DataTables.GetInt(0))), dir, ScaleCalculator2.Compute(Me) * DataTables.GetDouble(92), CurveFactory2.Create(ControlPointReader2.ReadLocation(ControlPointFinder2.Find(ControlPointSelector.SelectPoints(Holder303.GetValue(Me)), DataTables.GetInt(2))), ControlPointReader2.ReadLocation(ControlPointFinder2.Find(ControlPointSelector.SelectPoints(Holder303.GetValue(Me)), DataTables.GetInt(0))))))
        DrawingAttributeSetter.Apply(SelfHolder116.GetValue(Me), TextFormatter3.Join(NumberFormatter.Format(SingletonHolder464.Compute(TagSourceJ.GetValue(Me), DataTables.GetInt(2))), StringTable.GetString(78048)))

        SelfHolder117.SetValue(Me, ArrowGeometryFactory.Create(ControlPointReader2.ReadLocation(ControlPointFinder2.Find(ControlPointSelector.SelectPoints(Holder303.GetValue(Me)), DataTables.GetInt(1))), ControlPointReader2.ReadLocation(ControlPointFinder2.Find(ControlPointSelector.SelectPoints(Holder303.GetValue(Me)), DataTables.GetInt(4))), dir, ScaleCalculator2.Compute(Me) * DataTables.GetDouble(92), CurveFactory2.Create(ControlPointReader2.ReadLocation(ControlPointFinder2.Find(ControlPointSelector.SelectPoints(Holder303.GetValue(Me)), DataTables.GetInt(1))), ControlPointReader2.ReadLocation(ControlPointFinder2.Find(ControlPointSelector.SelectPoints(Holder303.GetValue(Me)), DataTables.GetInt(4))))))
        DrawingAttributeSetter.Apply(SelfHolder118.GetValue(Me), TextFormatter3.Join(NumberFormatter.Format(SingletonHolder464.Compute(TagSourceK.GetValue(Me), DataTables.GetInt(2))), StringTable.GetString(78048)))

        ' Outlines Holder303 with the same 0, 2, 4, 1 chain of segments.
        SelfHolder119.SetValue(Me, CurveConverter2.Convert(New Line(ControlPointReader2.ReadLocation(ControlPointFinder2.Find(ControlPointSelector.SelectPoints(Holder303.GetValue(Me)), DataTables.GetInt(0))), ControlPointReader2.ReadLocation(ControlPointFinder2.Find(ControlPointSelector.SelectPoints(Holder303.GetValue(Me)), DataTables.GetInt(2))))))
        SelfHolder120.SetValue(Me, CurveConverter2.Convert(New Line(ControlPointReader2.ReadLocation(ControlPointFinder2.Find(ControlPointSelector.SelectPoints(Holder303.GetValue(Me)), DataTables.GetInt(2))), ControlPointReader2.ReadLocation(ControlPointFinder2.Find(ControlPointSelector.SelectPoints(Holder303.GetValue(Me)), DataTables.GetInt(4))))))
        SelfHolder121.SetValue(Me, CurveConverter2.Convert(New Line(ControlPointReader2.ReadLocation(ControlPointFinder2.Find(ControlPointSelector.SelectPoints(Holder303.GetValue(Me)), DataTables.GetInt(4))), ControlPointReader2.ReadLocation(ControlPointFinder2.Find(ControlPointSelector.SelectPoints(Holder303.GetValue(Me)), DataTables.GetInt(1))))))

        SelfHolder115.SetValue(Me, ArrowGeometryFactory.Create(ControlPointReader2.ReadLocation(ControlPointFinder2.Find(ControlPointSelector.SelectPoints(Holder303.GetValue(Me)), DataTables.GetInt(2))), ControlPointReader2.ReadLocation(ControlPointFinder2.Find(ControlPointSelector.SelectPoints(Holder303.GetValue(Me)), DataTables.GetInt(0))), dir, ScaleCalculator2.Compute(Me) * DataTables.GetDouble(92), CurveFactory2.Create(ControlPointReader2.ReadLocation(ControlPointFinder2.Find(ControlPointSelector.SelectPoints(Holder303.GetValue(Me)), DataTables.GetInt(2))), ControlPointReader2.ReadLocation(ControlPointFinder2.Find(ControlPointSelector.SelectPoints(Holder303.GetValue(Me)), DataTables.GetInt(0))))))
        DrawingAttributeSetter.Apply(SelfHolder116.GetValue(Me), TextFormatter3.Join(NumberFormatter.Format(SingletonHolder464.Compute(TagSourceJ.GetValue(Me), DataTables.GetInt(2))), StringTable.GetString(78048)))

        SelfHolder117.SetValue(Me, ArrowGeometryFactory.Create(ControlPointReader2.ReadLocation(ControlPointFinder2.Find(ControlPointSelector.SelectPoints(Holder303.GetValue(Me)), DataTables.GetInt(1))), ControlPointReader2.ReadLocation(ControlPointFinder2.Find(ControlPointSelector.SelectPoints(Holder303.GetValue(Me)), DataTables.GetInt(4))), dir, ScaleCalculator2.Compute(Me) * DataTables.GetDouble(92), CurveFactory2.Create(ControlPointReader2.ReadLocation(ControlPointFinder2.Find(ControlPointSelector.SelectPoints(Holder303.GetValue(Me)), DataTables.GetInt(1))), ControlPointReader2.ReadLocation(ControlPointFinder2.Find(ControlPointSelector.SelectPoints(Holder303.GetValue(Me)), DataTables.GetInt(4))))))
        DrawingAttributeSetter.Apply(SelfHolder118.GetValue(Me), TextFormatter3.Join(NumberFormatter.Format(SingletonHolder464.Compute(TagSourceK.GetValue(Me), DataTables.GetInt(2))), StringTable.GetString(78048)))

        SelfHolder119.SetValue(Me, CurveConverter2.Convert(New Line(ControlPointReader2.ReadLocation(ControlPointFinder2.Find(ControlPointSelector.SelectPoints(Holder303.GetValue(Me)), DataTables.GetInt(0))), ControlPointReader2.ReadLocation(ControlPointFinder2.Find(ControlPointSelector.SelectPoints(Holder303.GetValue(Me)), DataTables.GetInt(2))))))
        SelfHolder120.SetValue(Me, CurveConverter2.Convert(New Line(ControlPointReader2.ReadLocation(ControlPointFinder2.Find(ControlPointSelector.SelectPoints(Holder303.GetValue(Me)), DataTables.GetInt(2))), ControlPointReader2.ReadLocation(ControlPointFinder2.Find(ControlPointSelector.SelectPoints(Holder303.GetValue(Me)), DataTables.GetInt(4))))))
        SelfHolder121.SetValue(Me, CurveConverter2.Convert(New Line(ControlPointReader2.ReadLocation(ControlPointFinder2.Find(ControlPointSelector.SelectPoints(Holder303.GetValue(Me)), DataTables.GetInt(4))), ControlPointReader2.ReadLocation(ControlPointFinder2.Find(ControlPointSelector.SelectPoints(Holder303.GetValue(Me)), DataTables.GetInt(1))))))

        ' Holder297 gets a single arrow from control point 0 to 2 with a positive offset.
        SelfHolder122.SetValue(Me, ArrowGeometryFactory.Create(ControlPointReader2.ReadLocation(ControlPointFinder2.Find(ControlPointSelector.SelectPoints(Holder297.GetValue(Me)), DataTables.GetInt(0))), ControlPointReader2.ReadLocation(ControlPointFinder2.Find(ControlPointSelector.SelectPoints(Holder297.GetValue(Me)), DataTables.GetInt(2))), dir, ScaleCalculator2.Compute(Me) * DataTables.GetDouble(92), CurveFactory2.Create(ControlPointReader2.ReadLocation(ControlPointFinder2.Find(ControlPointSelector.SelectPoints(Holder297.GetValue(Me)), DataTables.GetInt(0))), ControlPointReader2.ReadLocation(ControlPointFinder2.Find(ControlPointSelector.SelectPoints(Holder297.GetValue(Me)), DataTables.GetInt(2))))))
        DrawingAttributeSetter.Apply(SelfHolder123.GetValue(Me), TextFormatter3.Join(NumberFormatter.Format(SingletonHolder464.Compute(InstanceHolder0042.GetValue(Me), DataTables.GetInt(2))), StringTable.GetString(78048)))

        ' Only two segments are built here, 0 to 2 and 2 to 4, so the path stays open and does not
        ' return to point 1.
        SelfHolder124.SetValue(Me, CurveConverter2.Convert(New Line(ControlPointReader2.ReadLocation(ControlPointFinder2.Find(ControlPointSelector.SelectPoints(Holder297.GetValue(Me)), DataTables.GetInt(0))), ControlPointReader2.ReadLocation(ControlPointFinder2.Find(ControlPointSelector.SelectPoints(Holder297.GetValue(Me)), DataTables.GetInt(2))))))
        SelfHolder125.SetValue(Me, CurveConverter2.Convert(New Line(ControlPointReader2.ReadLocation(ControlPointFinder2.Find(ControlPointSelector.SelectPoints(Holder297.GetValue(Me)), DataTables.GetInt(2))), ControlPointReader2.ReadLocation(ControlPointFinder2.Find(ControlPointSelector.SelectPoints(Holder297.GetValue(Me)), DataTables.GetInt(4))))))

        ' The arrow's end points are passed in the order 4 then 2, while its curve argument runs
        ' from 2 to 4.
        SelfHolder126.SetValue(Me, ArrowGeometryFactory.Create(ControlPointReader2.ReadLocation(ControlPointFinder2.Find(ControlPointSelector.SelectPoints(Holder296.GetValue(Me)), DataTables.GetInt(4))), ControlPointReader2.ReadLocation(ControlPointFinder2.Find(ControlPointSelector.SelectPoints(Holder296.GetValue(Me)), DataTables.GetInt(2))), dir, ScaleCalculator2.Compute(Me) * DataTables.GetDouble(92), CurveFactory2.Create(ControlPointReader2.ReadLocation(ControlPointFinder2.Find(ControlPointSelector.SelectPoints(Holder296.GetValue(Me)), DataTables.GetInt(2))), ControlPointReader2.ReadLocation(ControlPointFinder2.Find(ControlPointSelector.SelectPoints(Holder296.GetValue(Me)), DataTables.GetInt(4))))))
        DrawingAttributeSetter.Apply(SelfHolder127.GetValue(Me), TextFormatter3.Join(NumberFormatter.Format(SingletonHolder464.Compute(InstanceHolder0052.GetValue(Me), DataTables.GetInt(2))), StringTable.GetString(78048)))

        ' The two segments join the same pair of control points, once from 4 to 2 and once from 2
        ' to 4.
        SelfHolder128.SetValue(Me, CurveConverter2.Convert(New Line(ControlPointReader2.ReadLocation(ControlPointFinder2.Find(ControlPointSelector.SelectPoints(Holder296.GetValue(Me)), DataTables.GetInt(4))), ControlPointReader2.ReadLocation(ControlPointFinder2.Find(ControlPointSelector.SelectPoints(Holder296.GetValue(Me)), DataTables.GetInt(2))))))
        SelfHolder129.SetValue(Me, CurveConverter2.Convert(New Line(ControlPointReader2.ReadLocation(ControlPointFinder2.Find(ControlPointSelector.SelectPoints(Holder296.GetValue(Me)), DataTables.GetInt(2))), ControlPointReader2.ReadLocation(ControlPointFinder2.Find(ControlPointSelector.SelectPoints(Holder296.GetValue(Me)), DataTables.GetInt(4))))))

        ' Evaluates the Holder307 curve at its computed length divided by table value 1. For
        ' example, a length of 120 and a table value of 4 give an evaluation argument of 30.
        T = CurveParameterPoint.Evaluate(Holder307.GetValue(Me), CurveLengthCalculator.Compute(Holder307.GetValue(Me)) / DataTables.GetDouble(1))
        ' TP1 is derived from T and the cross-product vector, so the final annotation is placed
        ' relative to that combined direction.
        TP1 = MidpointCalculator.Compute(T, dirset)
        ' TP2 is derived from a curve from T to TP1 scaled by table value 58. Because of this, TP1
        ' must be computed before TP2.
        TP2 = MidpointCalculator.Compute(T, VectorScaler3.Scale(DataTables.GetDouble(58), CurveFactory2.Create(T, TP1)))

        ' The annotation type comes from casting table integer 5 to Rhino's AnnotationType enum.
        ' The annotation is built on the construction plane from TP1, T and TP2, so all three
        ' points must already be computed.
        SelfHolder130.SetValue(Me, AnnotationFactory.Create(AnnotationDocumentWrapper.Wrap(AnnotationDocumentFactory.Create(doc)), CType(DataTables.GetInt(5), AnnotationType), pln, TP1, T, TP2))
        ' Unlike the arrow labels, string 78054 goes before the formatted number here.
        DrawingAttributeSetter.Apply(SelfHolder131.GetValue(Me), TextFormatter3.Join(StringTable.GetString(78054), NumberFormatter.Format(SingletonHolder464.Compute(DimensionTagSource.GetValue(Me), DataTables.GetInt(2)))))
        ' Always returns Nothing; callers read the results from the holder slots instead.
        Return Nothing
    End Function

End Class
