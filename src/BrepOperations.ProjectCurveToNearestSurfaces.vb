' Holds Rhino geometry helpers: projecting a sampled curve onto the nearest of several NURBS
' surfaces, building four-point NURBS curves from end points and tangents, finding an object id by
' name, and carrying a vector through a SpaceMorph. Every numeric constant, including loop starts,
' strides, tolerances and default magnitudes, is read from DataTables, so results depend on those
' table entries. The methods share no module fields and can be called in any order.
Imports Rhino
Imports Rhino.DocObjects
Imports Rhino.Geometry
Imports Rhino.Geometry.Intersect

Partial Friend Module BrepOperations

    Public Function ProjectCurveToNearestSurfaces(surflist As List(Of NurbsSurface), cp As Curve, deg As Integer) As Curve
        ' Samples the curve, moves each sample to the closest point on the nearest surface
        ' and builds a new curve through the moved points.

        Dim ptlist As List(Of Point3d)
        Dim pta As Point3d() = Nothing
        Dim samples As Point3d()
        Dim prp As Point3d, bestpt As Point3d
        Dim u As Double, v As Double
        Dim pi As Integer

        ptlist = New List(Of Point3d)
        ' DivideByCount fills pta through its ByRef argument; deg is passed as the segment count,
        ' and whether ends are included depends on the table entry at index 2 being nonzero.
        cp.DivideByCount(deg, DataTables.GetInt(2) <> 0, pta)
        samples = pta
        pi = DataTables.GetInt(0)

        While pi < samples.Length
            Dim pt As Point3d = samples(pi)
            ' The search bound starts at a table value, so a surface point is taken only when it
            ' lies closer than that bound.
            Dim besdist As Double = DataTables.GetDouble(17)

            For Each srf As NurbsSurface In surflist
                srf.ClosestPoint(pt, u, v)
                prp = srf.PointAt(u, v)
                Dim crvline As New Line(prp, pt)
                Dim dist As Double = crvline.Length
                ' The comparison is strict, so on equal distances the earlier surface in surflist
                ' is kept.
                If dist < besdist Then
                    besdist = dist
                    bestpt = prp
                End If
            Next

            ' Points are added in sample order, so the rebuilt curve keeps the direction of cp.
            ptlist.Add(bestpt)
            pi += DataTables.GetInt(2)
        End While

        ' The projected points pass through uqp with a table argument before conversion to a NURBS
        ' curve.
        Return CurveConverter4.ToNurbsCurve(PointListAccessor.uqp(ptlist, DataTables.GetInt(1)))

    End Function

    Public Function DotProduct(a As Vector3d, b As Vector3d) As Double

        ' Dot product of two vectors

        Dim rdot As Double = a.X * b.X + a.Y * b.Y + a.Z * b.Z
        ' For example, (1,2,3) and (4,5,6) give 4+10+18 = 32.
        Return rdot

    End Function

    Public Function ScaledDeviation(n As Double) As Double

        Dim limit As Double = DataTables.GetDouble(21)

        ' The flag is 1 when n exceeds limit and 0 otherwise; when it equals the table entry at
        ' index 0, limit is returned, otherwise n is scaled by vne of the excess n - limit.
        If If(Not (n <= limit), 1, 0) = DataTables.GetInt(0) Then
            Return limit
        Else
            Return n * BernsteinCoefficient.vne(n - limit)
        End If

    End Function

    Public Function FindObjectIdByName(doc As RhinoDoc, objname As String) As Guid
        ' Gets the id of the object with the given name; an empty id when the name
        ' matches no object or too many objects.

        Dim settings As New ObjectEnumeratorSettings()
        settings.NameFilter = objname

        Dim objs As New List(Of Guid)

        For Each obj As RhinoObject In doc.Objects.GetObjectList(settings)
            objs.Add(obj.Id)
        Next

        ' Or evaluates both counts; the returned id is the list entry at the table index, in the
        ' order GetObjectList yields objects.
        If objs.Count = DataTables.GetInt(0) Or objs.Count > DataTables.GetInt(2) Then
            Return Guid.Empty
        End If

        Return objs(DataTables.GetInt(0))

    End Function

    Public Function BuildNurbsCurve(sp As Point3d, ep As Point3d,
                             sv As Vector3d, ev As Vector3d,
                             ByRef smag As Double, ByRef emag As Double
                             ) As NurbsCurve

        ' smag and emag are ByRef, so a replaced default is written back to the caller.
        If smag = DataTables.GetDouble(13) Then
            smag = DataTables.GetDouble(61)
        End If
        If emag = DataTables.GetDouble(13) Then
            emag = DataTables.GetDouble(61)
        End If

        ' Only ev is unitized; the length of sv as passed also scales the start tangent.
        ev.Unitize()

        ' tangent lengths follow the distance of each end point from the plane at the other end
        Dim endplane As New Plane(ep, sv)
        ' Example: sp (0,0,0), ep (10,0,0), sv (1,0,0) gives the plane x = 10 and sdist 10.
        Dim sdist As Double = Math.Abs(endplane.DistanceTo(sp))
        Dim startplane As New Plane(sp, ev)
        Dim edist As Double = Math.Abs(startplane.DistanceTo(ep))

        ' Each tangent becomes distance times magnitude divided by the table entry at index 0,
        ' along the tangent direction.
        sv = sdist * smag / DataTables.GetDouble(0) * sv
        ev = edist * emag / DataTables.GetDouble(0) * ev

        Dim ctrlpts As New List(Of Point3d)
        ctrlpts.Add(sp)
        ctrlpts.Add(sp + sv)
        ctrlpts.Add(ep + ev)
        ctrlpts.Add(ep)

        Return CurveConverter4.ToNurbsCurve(Holder118.ancc(ctrlpts))

    End Function


    Public Function BuildPlanarNurbsCurve(sp As Point3d, ep As Point3d,
                             sv As Vector3d, ev As Vector3d,
                             ByRef smag As Double, ByRef emag As Double, scrsd As Plane
                             ) As NurbsCurve

        If smag = DataTables.GetDouble(13) Then
            smag = DataTables.GetDouble(61)
        End If
        If emag = DataTables.GetDouble(13) Then
            emag = DataTables.GetDouble(61)
        End If

        ev.Unitize()

        ' start tangent length: distance along the start tangent to the plane at the end point
        Dim endplane As New Plane(ep, scrsd.Normal)
        Dim sline As New Line(sp, sv, DataTables.GetDouble(20))
        ' A ray of table length from sp along sv is cut by the plane through ep, and the first
        ' event's point sets the start tangent length.
        Dim shit As Point3d = Intersection.CurvePlane(sline.ToNurbsCurve(), endplane, DataTables.GetDouble(16))(DataTables.GetInt(0)).PointA
        Dim tline As New Line(sp, shit)
        Dim sdist As Double = tline.Length
        sv = sdist * smag / DataTables.GetDouble(0) * sv

        ' end tangent length: distance along the end tangent to the plane at the start point
        Dim startplane As New Plane(sp, PlaneAxisGetter.Normal(scrsd))
        Dim eline As New Line(ep, ev, DataTables.GetDouble(20))
        Dim ehit As Point3d = Intersection.CurvePlane(eline.ToNurbsCurve(), startplane, DataTables.GetDouble(16))(DataTables.GetInt(0)).PointA
        tline = New Line(ep, ehit)
        Dim edist As Double = tline.Length
        ev = edist * emag / DataTables.GetDouble(0) * ev

        Dim ctrlpts As New List(Of Point3d)
        ctrlpts.Add(sp)
        ctrlpts.Add(sp + sv)
        ctrlpts.Add(ep + ev)
        ctrlpts.Add(ep)

        Return CurveConverter4.ToNurbsCurve(Holder118.ancc(ctrlpts))

    End Function

    Public Function MorphVector(scrp As SpaceMorph, scrv As Vector3d, pnt As Point3d) As Vector3d

        Dim basept As Point3d = pnt
        Dim tippt As Point3d = pnt + scrv
        ' Morphing both ends and subtracting gives the vector's image at pnt; for example pnt
        ' (1,0,0) and scrv (0,1,0) use the tip (1,1,0), and an identity morph returns (0,1,0).
        Dim mbase As Point3d = scrp.MorphPoint(basept)
        Dim mtip As Point3d = scrp.MorphPoint(tippt)
        Dim mvec As Vector3d = mtip - mbase

        Return mvec

    End Function

End Module
