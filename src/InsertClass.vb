' Trims a last body with a flat base surface and joins the kept part to the insert surface. It can
' then rebuild the result as a SubD whose creases follow two curves, and measures seven girth
' curves whose rounded lengths appear in the panel. DesignBody picks one of two trimming routines
' from the SubD setting, an upper check and whether the design is empty, and returns that
' routine's success flag. Both methods work on the Last and DocumentSettings objects returned by
' gLast and gDocumentSettings. TrimLastByInsertSurface stores its surfaces, SubDs and girths on
' that Last. Tolerances, offsets and retry limits are read from DataTables.
Imports Rhino
Imports Rhino.Commands
Imports Rhino.Geometry
Imports Rhino.Geometry.Collections
Imports Rhino.Geometry.Intersect
Imports Rhino.Input
Imports Rhino.Input.Custom
Imports Rhino.UI
Imports System.Collections.Generic
Imports System.Runtime.InteropServices

Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq
Imports System.Net.Http
Imports System.Security

Imports System.Linq
Imports System.Xml.Linq

Partial Public Class Insert

    ''' <summary>
    ''' Trims the last with the insert surface, can rebuild it as a SubD with creases along two
    ''' curves, then measures seven girths. Returns False only when the last or the shell cannot be
    ''' split; other paths reach the end without a Return.
    ''' </summary>
    Function TrimLastByInsertSurface(ByVal doc As RhinoDoc)

        Dim TempLast As Last
        TempLast = gLast()
        Dim TempDocumentSettings As DocumentSettings
        TempDocumentSettings = gDocumentSettings()
        ' Mobius receives the insert surface's first face as a standalone single-face Brep.
        Mobius = Me.InsertSurface.Faces(0).ToBrep()

        'Get Base Surface Brep
        Dim baseBrep As Rhino.Geometry.Brep
        ' The base surface is duplicated so that the retry loop below can translate it without
        ' moving MakeFlatSurface itself.
        baseBrep = Me.MakeFlatSurface.DuplicateBrep()

        Dim splitBrepList() As Brep
        Dim ct As Integer = 0
        'while have less 2 splited brep
        While True
            If TempLast.SubDEnabled And TempLast.IsSubDCreated Then
                If TempLast.SurfaceType = 0 Then 'Single
                    splitBrepList = TempLast.SubDSource.ToBrep().Split(baseBrep, DataTables.GetDouble(16))
                Else
                    splitBrepList = TempLast.SubDSourceForLowerSurface.ToBrep().Split(baseBrep, DataTables.GetDouble(16))
                End If
            Else
                splitBrepList = TempLast.LastBody.Split(baseBrep, DataTables.GetDouble(16))
            End If
            If Not (splitBrepList.Count < 2) Then Exit While
            ct += 1
            ' Once the miss count reaches the limit in DataTables, the user is told and the method
            ' stops before changing any Last geometry.
            If ct >= DataTables.GetInt(11) Then
                MsgBox("Can not split brep", MsgBoxStyle.OkOnly)
                Return False
            End If
            ' The same brep is moved on every failed pass, so the offsets add up: after three
            ' misses the base sits three translation steps from where it started.
            baseBrep.Translate(New Vector3d(DataTables.GetDouble(13), DataTables.GetDouble(13), DataTables.GetDouble(10)))
        End While

        ' Passing True asks GetBoundingBox for tight boxes, so the Min values compared below
        ' follow the real geometry and not the control points.
        Dim TestSplitedDistance As Boolean
        TestSplitedDistance = True
        Dim FoundBrepToKeep As Rhino.Geometry.Brep

        Dim distance1 As Double = splitBrepList(0).GetBoundingBox(TestSplitedDistance).Min.Z
        Dim distance2 As Double = splitBrepList(1).GetBoundingBox(TestSplitedDistance).Min.Z

        ' Only the first two split pieces are compared. The piece whose lowest point is higher is
        ' kept. For example, minimum Z values of 5 and -20 keep piece 0, and equal values keep
        ' piece 1.
        If distance1 > distance2 Then
            FoundBrepToKeep = splitBrepList(0)
        Else
            FoundBrepToKeep = splitBrepList(1)
        End If

        'Trim Shell Surface
        If Me.IsOrthosisOrShell Then
            Dim splitBrepList2() As Rhino.Geometry.Brep
            splitBrepList2 = Me.InsertSavedSolidNotMerged.Split(TempLast.LastBody, DataTables.GetDouble(96))
            If splitBrepList2.Count < 2 Then
                MsgBox("Can not split brep", MsgBoxStyle.OkOnly)
                Return False
            End If
            Dim FoundBrepToKeep2 As Rhino.Geometry.Brep

            Dim distance11 As Double = splitBrepList2(0).GetBoundingBox(TestSplitedDistance).Min.X
            Dim distance22 As Double = splitBrepList2(1).GetBoundingBox(TestSplitedDistance).Min.X

            If distance11 < distance22 Then
                FoundBrepToKeep2 = splitBrepList2(0)
            Else
                FoundBrepToKeep2 = splitBrepList2(1)
            End If

            Me.InsertSavedSolidAfterTrimToCheck = FoundBrepToKeep2.DuplicateBrep()
        End If

        ' SurfaceType 0 writes Surface, and any other value writes SurfaceForLowerSurface; the
        ' same choice repeats in every branch below. The first Brep returned by the join is kept,
        ' then coplanar faces are merged and the Brep is compacted.
        If TempLast.SurfaceType = 0 Then 'Single
            TempLast.Surface = Rhino.Geometry.Brep.JoinBreps(New Rhino.Geometry.Brep() {FoundBrepToKeep, Me.InsertSurface}, DataTables.GetDouble(21))(0)
            TempLast.Surface.MergeCoplanarFaces(DataTables.GetDouble(21))
            TempLast.Surface.Compact()
        Else
            TempLast.SurfaceForLowerSurface = Rhino.Geometry.Brep.JoinBreps(New Rhino.Geometry.Brep() {FoundBrepToKeep, Me.InsertSurface}, DataTables.GetDouble(21))(0)
            TempLast.SurfaceForLowerSurface.MergeCoplanarFaces(DataTables.GetDouble(21))
            TempLast.SurfaceForLowerSurface.Compact()
        End If

        ' The remesh and SubD rebuild run only when SubD is enabled and no SubD exists yet.
        ' Otherwise the joined Brep from above is measured as it is.
        If TempLast.IsSubDCreated = False Then
            'Remesh Block Geometry
            If TempLast.SubDEnabled Then
                Dim geo As Rhino.Geometry.Mesh
                ' The quad remesh ignores hard edges and uses the insert's adaptive size. The
                ' crease pattern comes only from the edges unwelded below.
                Dim quad As New Rhino.Geometry.QuadRemeshParameters
                quad.DetectHardEdges = False
                quad.GuideCurveInfluence = 1
                quad.AdaptiveSize = Me.AdaptiveSizeScale

                If TempLast.SurfaceType = 0 Then 'Single
                    geo = Mesh.QuadRemeshBrep(TempLast.Surface, quad)
                Else
                    geo = Mesh.QuadRemeshBrep(TempLast.SurfaceForLowerSurface, quad)
                End If


                Dim distanceThreadHold As Double = DataTables.GetDouble(21)
                Dim IndexToRemove As List(Of Integer) = New List(Of Integer)
                Dim c1 As Curve
                If TempLast.SurfaceType = 0 Then 'Single
                    c1 = TempLast.mCurve1.ToNurbsCurve()
                Else
                    c1 = TempLast.mCurve1ForLowerSurface.ToNurbsCurve()
                End If

                Dim LineMid1 As Point3d


                Dim LineMid2 As Point3d

                Dim param As Double
                Dim judgeDistance1 As Boolean
                Dim judgeDistance2 As Boolean
                ' An edge is collected when both of its sample points, taken at two fractional
                ' line parameters from DataTables, lie within distanceThreadHold of c1.
                ' ClosestPoint with a maximum distance returns False for farther points, so edges
                ' merely crossing the curve are not collected.
                For i = 0 To geo.TopologyEdges.Count - 1 'Get Each Edge
                    LineMid1 = geo.TopologyEdges.EdgeLine(i).PointAt(DataTables.GetDouble(13))
                    LineMid2 = geo.TopologyEdges.EdgeLine(i).PointAt(DataTables.GetDouble(21))
                    judgeDistance1 = c1.ClosestPoint(LineMid1, param, distanceThreadHold)
                    judgeDistance2 = c1.ClosestPoint(LineMid2, param, distanceThreadHold)

                    If judgeDistance1 And judgeDistance2 Then
                        IndexToRemove.Add(i)
                    End If
                Next
                ' Unwelding the collected edges splits the mesh there. Because of the AtMeshCrease
                ' option below, those splits become SubD creases along c1.
                geo.UnweldEdge(IndexToRemove.ToArray(), True)

                IndexToRemove = New List(Of Integer)
                ' A second pass applies the same two-point test against mCurveTom6, so the SubD
                ' gets a crease line along each of the two curves.
                c1 = Me.mCurveTom6.ToNurbsCurve()

                Dim tempResult As Double

                For i = 0 To geo.TopologyEdges.Count - 1 'Get Each Edge
                    LineMid1 = geo.TopologyEdges.EdgeLine(i).PointAt(DataTables.GetDouble(13))
                    LineMid2 = geo.TopologyEdges.EdgeLine(i).PointAt(DataTables.GetDouble(21))

                    judgeDistance1 = c1.ClosestPoint(LineMid1, tempResult, distanceThreadHold)
                    judgeDistance2 = c1.ClosestPoint(LineMid2, tempResult, distanceThreadHold)
                    If judgeDistance1 And judgeDistance2 Then
                        IndexToRemove.Add(i)
                    End If
                Next
                geo.UnweldEdge(IndexToRemove.ToArray(), True)

                ' Mesh vertices are interpolated, interior creases are placed at the unwelded mesh
                ' edges, and convex corners at mesh corners.
                Dim [option] As SubDCreationOptions = New SubDCreationOptions()
                [option].InterpolateMeshVertices = True
                [option].InteriorCreaseTest = SubDCreationOptions.InteriorCreaseOption.AtMeshCrease
                [option].ConvexCornerTest = SubDCreationOptions.ConvexCornerOption.AtMeshCorner

                If TempLast.SurfaceType = 0 Then 'Single
                    TempLast.SubD = SubD.CreateFromMesh(geo, [option])
                Else
                    TempLast.SubDForLowerSurface = SubD.CreateFromMesh(geo, [option])
                End If

                doc.Views.RedrawEnabled = True

                Dim AllEdge As List(Of SubDEdge)
                AllEdge = New List(Of SubDEdge)

                ' The plane passes through the start points of both insert lines and a point
                ' straight above InsertLine0's start, so it stands vertical. It is used only by
                ' the second design value.
                Dim tmpPlaneOriginal As Plane = New Rhino.Geometry.Plane(TempLast.InsertLine0.PointAtStart, TempLast.InsertLine1.PointAtStart, New Point3d(TempLast.InsertLine0.PointAtStart.X, TempLast.InsertLine0.PointAtStart.Y, TempLast.InsertLine0.PointAtStart.Z + DataTables.GetDouble(24)))

                ' Check for Design
                If TempLast.Design = DataTables.GetDouble(21) Or TempLast.Design = DataTables.GetDouble(1) Or TempLast.Design = DataTables.GetDouble(58) Then
                    Dim AllEdgeList As SubDEdgeList

                    If TempLast.SurfaceType = 0 Then 'Single
                        AllEdgeList = TempLast.SubD.Edges
                    Else
                        AllEdgeList = TempLast.SubDForLowerSurface.Edges
                    End If

                    Dim t As Double
                    For Each edge As SubDEdge In AllEdgeList
                        Dim t6insert As Curve = Me.mCurveTom6
                        t6insert.ClosestPoint(edge.ControlNetLine.To, t)
                        Dim closestPt = t6insert.PointAt(t)

                        If closestPt.DistanceTo(edge.ControlNetLine.To) < TempLast.heightLast / DataTables.GetDouble(38) Then
                            If TempLast.Design = DataTables.GetDouble(21) Then
                                AllEdge.Add(edge)
                            ElseIf TempLast.Design = DataTables.GetDouble(1) Then
                                If tmpPlaneOriginal.ClosestPoint(edge.ControlNetLine.To).X > edge.ControlNetLine.To.X Then
                                    AllEdge.Add(edge)
                                End If
                            ElseIf TempLast.Design = DataTables.GetDouble(58) Then
                                If TempLast.CenterCurve.PointAtLength(TempLast.CenterCurve.GetLength() / DataTables.GetDouble(1)).X > edge.ControlNetLine.To.X Then
                                    AllEdge.Add(edge)
                                End If
                            End If
                        End If
                    Next
                    ' The copy is taken before retagging, so SubDCopy keeps every crease. The
                    ' collected edges are then set Smooth, removing the mCurveTom6 crease on the
                    ' chosen side.
                    If TempLast.SurfaceType = 0 Then 'Single
                        TempLast.SubDCopy = TryCast(TempLast.SubD.Duplicate(), SubD)
                        TempLast.SubD.Edges.SetEdgeTags(AllEdge, SubDEdgeTag.Smooth)
                    Else
                        TempLast.SubDCopyForLowerSurface = TryCast(TempLast.SubDForLowerSurface.Duplicate(), SubD)
                        TempLast.SubDForLowerSurface.Edges.SetEdgeTags(AllEdge, SubDEdgeTag.Smooth)
                    End If

                End If

                ' The surface is replaced with the SubD's Brep, so the girths below are measured
                ' on the smoothed shape.
                If TempLast.SurfaceType = 0 Then 'Single
                    TempLast.Surface = TempLast.SubD.ToBrep()
                Else
                    TempLast.SurfaceForLowerSurface = TempLast.SubDForLowerSurface.ToBrep()
                End If
            End If
        End If

        ' If a girth step throws, for example because a plane misses the Brep and JoinCurves
        ' returns an empty array, the handler ends the method quietly. Girths not yet reached and
        ' all panel text boxes keep their earlier values.
        Try
            Dim bpBrep
            If TempLast.SurfaceType = 0 Then 'Single
                bpBrep = TempLast.Surface.DuplicateBrep()
            Else
                bpBrep = TempLast.SurfaceForLowerSurface.DuplicateBrep()
            End If

            Dim Tol = DataTables.GetDouble(16)
            Dim TopPlane As Plane
            Dim lowerC As BrariRexPanel
            Dim intersectionCurves As Curve() = Nothing
            Dim intersectionPoints As Point3d() = Nothing

            ' Each girth intersects the Brep with its plane, joins the section curves, keeps the
            ' first joined curve and stores its length.
            Intersection.BrepPlane(bpBrep, TempLast.GirthPlane1, Tol, intersectionCurves, intersectionPoints)
            TempLast.GirthCurve1 = Curve.JoinCurves(intersectionCurves, DataTables.GetDouble(21))(0).DuplicateCurve()
            TempLast.GirthLength1 = TempLast.GirthCurve1.GetLength()

            Intersection.BrepPlane(bpBrep, TempLast.GirthPlane2, Tol, intersectionCurves, intersectionPoints)
            TempLast.GirthCurve2 = Curve.JoinCurves(intersectionCurves, DataTables.GetDouble(21))(0).DuplicateCurve()
            TempLast.GirthLength2 = TempLast.GirthCurve2.GetLength()

            Intersection.BrepPlane(bpBrep, TempLast.GirthPlane3, Tol, intersectionCurves, intersectionPoints)
            TempLast.GirthCurve3 = Curve.JoinCurves(intersectionCurves, DataTables.GetDouble(21))(0).DuplicateCurve()
            TempLast.GirthLength3 = TempLast.GirthCurve3.GetLength()

            Intersection.BrepPlane(bpBrep, TempLast.GirthPlane4, Tol, intersectionCurves, intersectionPoints)
            TempLast.GirthCurve4 = Curve.JoinCurves(intersectionCurves, DataTables.GetDouble(21))(0).DuplicateCurve()
            TempLast.GirthLength4 = TempLast.GirthCurve4.GetLength()

            Intersection.BrepPlane(bpBrep, TempLast.GirthPlane5, Tol, intersectionCurves, intersectionPoints)
            TempLast.GirthCurve5 = Curve.JoinCurves(intersectionCurves, DataTables.GetDouble(21))(0).DuplicateCurve()
            TempLast.GirthLength5 = TempLast.GirthCurve5.GetLength()

            Intersection.BrepPlane(bpBrep, TempLast.GirthPlane6, Tol, intersectionCurves, intersectionPoints)
            TempLast.GirthCurve6 = Curve.JoinCurves(intersectionCurves, DataTables.GetDouble(21))(0).DuplicateCurve()
            TempLast.GirthLength6 = TempLast.GirthCurve6.GetLength()

            ' Girth 7 uses its plane lowered along world Z by a DataTables amount, with the same
            ' normal.
            TopPlane = New Plane(New Point3d(TempLast.GirthPlane7.Origin.X, TempLast.GirthPlane7.Origin.Y, TempLast.GirthPlane7.Origin.Z - DataTables.GetDouble(14)), TempLast.GirthPlane7.Normal)
            Intersection.BrepPlane(bpBrep, TopPlane, Tol, intersectionCurves, intersectionPoints)
            TempLast.GirthCurve7 = Curve.JoinCurves(intersectionCurves, DataTables.GetDouble(21))(0).DuplicateCurve()
            TempLast.GirthLength7 = TempLast.GirthCurve7.GetLength()

            lowerC = gSOLNETIAWindow.m_UserControl
            ' Lengths are shown to one decimal place, so 241.36 becomes "241.4". CStr formats the
            ' number with the current culture.
            lowerC.GirthTextBox1.Text = CStr(Math.Round(TempLast.GirthLength1, 1))
            lowerC.GirthTextBox2.Text = CStr(Math.Round(TempLast.GirthLength2, 1))
            lowerC.GirthTextBox3.Text = CStr(Math.Round(TempLast.GirthLength3, 1))
            lowerC.GirthTextBox4.Text = CStr(Math.Round(TempLast.GirthLength4, 1))
            lowerC.GirthTextBox5.Text = CStr(Math.Round(TempLast.GirthLength5, 1))
            lowerC.GirthTextBox6.Text = CStr(Math.Round(TempLast.GirthLength6, 1))
            lowerC.GirthTextBox7.Text = CStr(Math.Round(TempLast.GirthLength7, 1))

        Catch ex As Exception
        End Try
    End Function

    ''' <summary>
    ''' Returns the success flag of whichever trimming routine runs; this method has no other
    ''' result.
    ''' </summary>
    Function DesignBody(ByVal doc As Rhino.RhinoDoc, ByVal MakeOrthoticFromComponentBody As Boolean) As Boolean

        Dim TempLast As Last
        TempLast = gLast()

        Dim TempDocumentSettings As DocumentSettings
        TempDocumentSettings = gDocumentSettings()

        Dim IsCommandSuccess As Boolean

        ' VB's And does not short-circuit, so UI_UpperParentCheck is called even when SubD is
        ' disabled. The SubD trim runs only when all three conditions are True.
        Dim SemuaMengEmpty = TempLast.SubDEnabled And UI_UpperParentCheck() And Me.IsEmptyDesign = False

        Dim OffseValue As Double = Me.ThicknessOffset

        If SemuaMengEmpty Then
            IsCommandSuccess = Me.TrimByInsertSurface(doc, OffseValue, MakeOrthoticFromComponentBody)
        Else
            ' Only the offset path swaps one DataTables value for another before trimming. The
            ' SubD path receives ThicknessOffset unchanged, together with the component-body flag.
            If OffseValue = DataTables.GetDouble(13) Then
                OffseValue = DataTables.GetDouble(10)
            End If
            IsCommandSuccess = Me.TrimByInsertSurfaceOffset(doc, OffseValue)
        End If
        Return IsCommandSuccess

    End Function

End Class
