' Deforms geometry with a lattice of control points spread over the bounding box of a reference
' mesh. Each iteration builds an (l+1)×(m+1)×(n+1) grid and moves every node by an averaged,
' weighted displacement taken from landmark pairs. It then passes the moved grid, together with
' the box it was built from, to helper routines that carry meshes and points along.
' MorphMeshesAndPointsM2M pulls a start mesh's vertices toward their projections on a target mesh
' and previews each step in the document. MorphMeshM2P pushes a mesh's projections of given points
' toward those points. GripMorphState averages landmark vectors found by an RTree sphere search
' into one displacement per grip, using HitCollector to gather the indices.
Imports Newtonsoft.Json
Imports Rhino
Imports Rhino.Commands
Imports Rhino.Input
Imports Rhino.Geometry
Imports Rhino.Input.Custom
Imports Rhino.Collections
Imports Rhino.Display
Imports Rhino.DocObjects
Imports Rhino.UI
Imports Rhino.FileIO
Imports Rhino.DocObjects.Tables
Imports Rhino.Render
Imports System.Collections.Concurrent
Imports System.Linq
Imports System.Drawing

Namespace BrariRex
Partial Public Class Morph
    Inherits Command

    ''' <summary>
    ''' The updated StartMesh, MeshesToMorph and PointsToMorph also reach the caller through ByRef.
    ''' The final StartMesh is the return value. l, m and n divide the box extents, so each must be
    ''' nonzero.
    ''' </summary>
    Function MorphMeshesAndPointsM2M(ByVal doc As RhinoDoc, ByRef MeshesToMorph As List(Of Mesh), ByRef PointsToMorph As List(Of Point3d),
                                     ByRef StartMesh As Mesh, ByVal TargetMesh As Mesh, ByVal l As Integer, ByVal m As Integer, ByVal n As Integer, ByVal iterations As Integer, LimitingPlane As Plane) As Mesh


        Dim newm As Mesh
        Dim i, j, k As Integer
        Dim dx, dy, dz As Double
        Dim ln As Integer
        Dim point(l, m, n) As Point3d
        Dim punktguid(l, m, n) As Guid
        Dim meshiguid As Guid
        Dim bb As BoundingBox
        Dim landmarkbasearray As New List(Of Point3d)
        Dim landmarkarray() As Point3d
        Dim offset As Double
        Dim morphvec As Vector3d
        Dim ptept As List(Of Vector3d(,,))
        Dim rv, nk, pl As Vector3d(,,)
        Dim sumpt, marco As Point3d
        Dim attr As DocObjects.ObjectAttributes
        Dim agrum, distance As Double
        Dim vecnum As Integer

        ' The start mesh vertices become the landmarks. The inner loop pairs landmarkarray(ln)
        ' with landmarkbasearray(ln), so the two lists are matched by index.
        For u = 0 To StartMesh.Vertices.Count - 1
            landmarkbasearray.Add(StartMesh.Vertices.Item(u))
        Next

        ptept = New List(Of Vector3d(,,))
        pl = New Vector3d(l, m, n) {}
        nk = New Vector3d(l, m, n) {}
        rv = New Vector3d(l, m, n) {}
        attr = New DocObjects.ObjectAttributes()

        For o = 0 To iterations - 1
            ' The box is recomputed from the already-morphed StartMesh, so each iteration's grid
            ' follows the mesh as it changes.
            bb = StartMesh.GetBoundingBox(False)
            ' Offset is the influence radius. It adds the three cell sizes, then divides and
            ' multiplies by two table values. For example, a 10×20×30 box with l=m=n=10 gives cell
            ' sizes 1, 2 and 3, which sum to 6 before scaling.
            offset = ((bb.Max.X - bb.Min.X) / l + (bb.Max.Y - bb.Min.Y) / m + (bb.Max.Z - bb.Min.Z) / n) / DataTables.GetDouble(58) * DataTables.GetDouble(59)

            For i = 0 To l
                For j = 0 To m
                    For k = 0 To n
                        ' Node i sits at Min + extent/l·i, so i=0 lies on the minimum face and i=l
                        ' on the maximum face. For example, x from 0 to 8 with l=4 gives nodes at
                        ' 0, 2, 4, 6 and 8.
                        dx = bb.Min.X + (bb.Max.X - bb.Min.X) / l * i
                        dy = bb.Min.Y + (bb.Max.Y - bb.Min.Y) / m * j
                        dz = bb.Min.Z + (bb.Max.Z - bb.Min.Z) / n * k
                        point(i, j, k) = New Point3d(dx, dy, dz)
                    Next k
                Next j
            Next i

            ' The current landmarks are projected onto the target each iteration. The difference
            ' between each projection and its landmark is the pull applied to the grid.
            landmarkarray = BringOntoMesh(TargetMesh, landmarkbasearray)

            For i = 0 To l
                For j = 0 To m
                    For k = 0 To n
                        ' Nodes on the side opposite the plane normal are skipped and keep their
                        ' box position. The check is bypassed when LimitingPlane equals the
                        ' default Plane value.
                        If LimitingPlane <> Nothing Then
                            Dim planevec As Vector3d = Point3d.Subtract(point(i, j, k), LimitingPlane.ClosestPoint(point(i, j, k)))
                            If planevec * LimitingPlane.Normal < 0 Then Continue For
                        End If

                        sumpt = New Point3d(0, 0, 0)
                        ' vecnum starts at the landmark count and loses one for each landmark
                        ' farther than offset. The average below therefore covers only landmarks
                        ' within range.
                        vecnum = landmarkarray.Length

                        For ln = 0 To landmarkbasearray.Count - 1
                            morphvec = Point3d.Subtract(landmarkarray(ln), landmarkbasearray(ln))
                            distance = point(i, j, k).DistanceTo(landmarkbasearray(ln))
                            ' The weight falls linearly, from the table value at distance 0 to
                            ' zero at distance offset. Beyond offset it would turn negative, so
                            ' the next check clamps it to zero.
                            agrum = DataTables.GetDouble(58) * ((offset - distance) / offset)
                            If offset - distance < 0 Then
                                agrum = 0
                                vecnum -= 1
                            End If
                            ' A contribution longer than offset divided by a table value is
                            ' shortened to exactly that length, keeping the direction of morphvec.
                            ' This stops one distant large move from dominating the average.
                            If (agrum * morphvec).Length > offset / DataTables.GetDouble(24) Then
                                sumpt = sumpt + offset / DataTables.GetDouble(24) / morphvec.Length * morphvec
                            Else
                                sumpt = sumpt + agrum * morphvec
                            End If
                        Next

                        marco = New Point3d(0, 0, 0)
                        ' When no landmark is in range, marco stays at the origin and the node
                        ' does not move.
                        If vecnum > 0 Then marco = sumpt / vecnum
                        point(i, j, k) = marco + point(i, j, k)

                    Next k
                Next j
            Next i

            ' The landmarks are moved first, so the next iteration measures distances from their
            ' new positions. Every helper receives the displaced grid together with the box the
            ' undeformed grid was built from.
            landmarkbasearray = MoveLandmarks(Me, landmarkbasearray, point, bb)
            PointsToMorph = MoveLandmarks(Me, PointsToMorph, point, bb)
            MeshesToMorph = vs31RedrawMultipleMeshes(Me, MeshesToMorph, point, bb)
            StartMesh = vs17RedrawMeshP2M(Me, StartMesh, point, bb)

            For i = 0 To l
                For j = 0 To m
                    For k = 0 To n
                        ' Hiding the previous ids before adding new objects leaves only the latest
                        ' grid and mesh visible. punktguid and meshiguid carry these ids from one
                        ' iteration to the next.
                        doc.Objects.Hide(punktguid(i, j, k), True)
                        punktguid(i, j, k) = doc.Objects.AddPoint(point(i, j, k))
                    Next k
                Next j
            Next i
            doc.Objects.Hide(meshiguid, True)
            meshiguid = doc.Objects.AddMesh(StartMesh)
            doc.Views.Redraw()
        Next o

        ' After the last iteration the remaining preview objects are hidden, so the morph leaves
        ' no visible helpers.
        For i = 0 To l
            For j = 0 To m
                For k = 0 To n
                    doc.Objects.Hide(punktguid(i, j, k), True)
                Next k
            Next j
        Next i
        doc.Objects.Hide(meshiguid, True)

        newm = StartMesh
        Return newm
    End Function

    Function MorphMeshesAndPointsAndNodesP2P(ByVal doc As RhinoDoc, ByRef Nodes As List(Of List(Of Point3d)), ByRef Meshes As List(Of Mesh), ByRef Points As List(Of Point3d),
                                             ByRef StartMesh As Mesh, ByRef StartPoints As List(Of Point3d), ByVal EndPoints As List(Of Point3d),
                                             ByVal l As Integer, ByVal m As Integer, ByVal n As Integer, ByVal iterations As Integer) As Mesh

    End Function

    Function MorphMeshesAndPointsAndNodesM2M(ByVal doc As RhinoDoc, ByRef Nodes As List(Of List(Of Point3d)), ByRef Meshes As List(Of Mesh), ByRef Points As List(Of Point3d),
                                             ByRef StartMesh As Mesh, ByRef GenericFootLandmarks As List(Of Point3d), ByVal EndMesh As Mesh,
                                             ByVal l As Integer, ByVal m As Integer, ByVal n As Integer, ByVal iterations As Integer) As Mesh

    End Function

    ''' <summary>
    ''' Returns Nothing when Points is missing or empty. With zero iterations, the input mesh is
    ''' returned unchanged.
    ''' </summary>
    Function MorphMeshM2P(ByVal doc As RhinoDoc, ByVal Mesh As Mesh, ByVal Points As List(Of Point3d),
                          ByVal l As Integer, ByVal m As Integer, ByVal n As Integer, ByVal iterations As Integer) As Mesh
        Dim i, j, k As Integer
        Dim dx, dy, dz As Double
        Dim point(l, m, n) As Point3d
        Dim bb As BoundingBox
        Dim landmarkarray() As Point3d
        Dim morphvec, scaledvec As Vector3d
        Dim ptept As List(Of Vector3d(,,))
        Dim rv, nk, pl As Vector3d(,,)
        Dim sumx, sumy, sumz As Double
        Dim avgx, avgy, avgz As Double
        Dim attr As DocObjects.ObjectAttributes
        Dim agrum, distance As Double

        If Points Is Nothing OrElse Points.Count = 0 Then Return Nothing

        ReDim landmarkarray(Points.Count - 1)
        ptept = New List(Of Vector3d(,,))
        pl = New Vector3d(l, m, n) {}
        nk = New Vector3d(l, m, n) {}
        rv = New Vector3d(l, m, n) {}
        attr = New DocObjects.ObjectAttributes()

        For p = 0 To iterations - 1
            bb = Mesh.GetBoundingBox(False)

            For i = 0 To l
                For j = 0 To m
                    For k = 0 To n
                        dx = bb.Min.X + (bb.Max.X - bb.Min.X) / l * i
                        dy = bb.Min.Y + (bb.Max.Y - bb.Min.Y) / m * j
                        dz = bb.Min.Z + (bb.Max.Z - bb.Min.Z) / n * k
                        point(i, j, k) = New Point3d(dx, dy, dz)
                    Next k
                Next j
            Next i

            ' Here the points are projected onto the mesh being morphed. morphvec then points from
            ' each projection to its original point.
            landmarkarray = BringOntoMesh(Mesh, Points)

            For i = 0 To l
                For j = 0 To m
                    For k = 0 To n
                        sumx = 0
                        sumy = 0
                        sumz = 0

                        For ii = 0 To Points.Count - 1
                            morphvec = Point3d.Subtract(Points(ii), landmarkarray(ii))
                            distance = point(i, j, k).DistanceTo(landmarkarray(ii))
                            agrum = DataTables.GetDouble(60) * Math.Pow(DataTables.GetDouble(0) - distance, DataTables.GetDouble(58))
                            If DataTables.GetDouble(0) - distance < 0 Then agrum = 0

                            scaledvec = morphvec * agrum
                            sumx += scaledvec.X
                            sumy += scaledvec.Y
                            sumz += scaledvec.Z
                        Next ii

                        ' The sums are divided by the full point count, including out-of-range
                        ' points that added zero. Each out-of-range point therefore dilutes the
                        ' move.
                        avgx = sumx / Points.Count
                        avgy = sumy / Points.Count
                        avgz = sumz / Points.Count
                        point(i, j, k) = New Point3d(avgx, avgy, avgz) + point(i, j, k)

                    Next k
                Next j
            Next i

            ' The returned mesh replaces Mesh, so the next iteration's box and projections use the
            ' deformed shape.
            Mesh = vs17RedrawMeshP2M(Me, Mesh, point, bb)
        Next p
        Return Mesh
    End Function

    ''' <summary>
    ''' Holds the inputs for grip morphing: a spatial tree over landmark indices, one vector per
    ''' landmark index, limits, and a shared result map keyed by grip.
    ''' </summary>
    Friend NotInheritable Class GripMorphState
        Public GripTree As RTree
        Public SearchRadius As Double
        Public GripVectors As Vector3d()
        Public Threshold As Double
        Public MaxDisplacement As Double
        ''' <summary>
        ''' A concurrent map lets several grips write their results to the same dictionary at once.
        ''' </summary>
        Public GripDisplacements As ConcurrentDictionary(Of GripObject, Vector3d)
        Public Owner As Morph

        ''' <summary>
        ''' Assignment copies references, so a copy shares the same tree, vector array and result
        ''' dictionary as the source.
        ''' </summary>
        Public Sub New(ByVal other As GripMorphState)
            If other IsNot Nothing Then
                GripTree = other.GripTree
                SearchRadius = other.SearchRadius
                GripVectors = other.GripVectors
                Threshold = other.Threshold
                MaxDisplacement = other.MaxDisplacement
                GripDisplacements = other.GripDisplacements
            End If
        End Sub

        ''' <summary>
        ''' Non-grip objects are ignored. Every grip that is processed gets an entry in
        ''' GripDisplacements, even when no landmark contributes.
        ''' </summary>
        Friend Sub HandleGripSelection(ByVal GripRhinoObject As RhinoObject)
            Dim collector As New HitCollector(Nothing)
            Dim grip As GripObject = TryCast(GripRhinoObject, GripObject)
            If grip Is Nothing Then Return

            Dim sum As New Vector3d(0, 0, 0)
            Dim count As Integer = 0
            Dim location As Point3d = grip.CurrentLocation
            collector.Hits = New List(Of Integer)
            ' The sphere search returns landmark indices. These same indices select entries in
            ' GripVectors and Owner.LandmarkPoints, so both must follow the order of the tree.
            GripTree.Search(New Sphere(location, SearchRadius), AddressOf collector.OnTreeHit)

            For Each index As Integer In collector.Hits
                Dim vector As Vector3d = GripVectors(index)
                Dim distSquared As Double = location.DistanceToSquared(Owner.LandmarkPoints(index))
                ' Threshold is compared with a squared distance, so it is in squared units. For
                ' example, a Threshold of 4 keeps landmarks within distance 2.
                If distSquared > Threshold Then Continue For

                Dim distance As Double = Math.Sqrt(distSquared)
                ' The weight drops linearly with distance/SearchRadius. Landmarks whose weight is
                ' zero or negative contribute nothing and are not counted.
                Dim weight As Double = DataTables.GetDouble(58) * (DataTables.GetDouble(21) - distance / SearchRadius)
                If weight <= 0 Then Continue For

                Dim shift As Vector3d = vector * weight
                ' A shift longer than MaxDisplacement is rescaled to that length in the same
                ' direction.
                If shift.Length > MaxDisplacement Then
                    shift.Unitize()
                    shift = shift * MaxDisplacement
                End If
                sum = sum + shift
                count += 1
            Next

            ' The result is the mean of the accepted shifts. For example, shifts (2,0,0) and
            ' (0,2,0) give (1,1,0).
            If count > 0 Then
                GripDisplacements(grip) = sum / count
            Else
                GripDisplacements(grip) = Vector3d.Zero
            End If
        End Sub
    End Class

    Partial Friend NotInheritable Class HitCollector
        ''' <summary>
        ''' HandleGripSelection sets Hits to a new list before each search and reads the indices
        ''' from it afterwards.
        ''' </summary>
        Public Hits As List(Of Integer)

        ''' <summary>
        ''' A copy shares the same Hits list as the source instead of holding its own.
        ''' </summary>
        Public Sub New(ByVal other As HitCollector)
            If other IsNot Nothing Then Hits = other.Hits
        End Sub
    End Class

End Class
End Namespace
