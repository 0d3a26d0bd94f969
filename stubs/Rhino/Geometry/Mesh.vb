' Stand-in for RhinoCommon's Mesh and SubD. A mesh keeps vertices, faces and normals, and its bounding
' box, closest points, normals, joins, flips and transforms compute for real; a SubD keeps its control
' net. Meshing, remeshing, offsets and SubD surfaces, which only the CAD system can do, return Nothing
' or an empty result.
Imports Rhino.Geometry.Collections

Namespace Rhino.Geometry

    <Serializable>
    Partial Public Structure MeshFace
        Public Property A As Integer
        Public Property B As Integer
        Public Property C As Integer
        Public Property D As Integer
        Public Sub New(a As Integer, b As Integer, c As Integer)
            Me.New(a, b, c, c)
        End Sub
        Public Sub New(a As Integer, b As Integer, c As Integer, d As Integer)
            Me.A = a : Me.B = b : Me.C = c : Me.D = d
        End Sub
        Public ReadOnly Property IsTriangle As Boolean
            Get
                Return C = D
            End Get
        End Property
        Public ReadOnly Property IsQuad As Boolean
            Get
                Return C <> D
            End Get
        End Property
    End Structure

    ''' <summary>A point on a mesh: which face, and where.</summary>
    Partial Public Class MeshPoint
        Public Property Point As Point3d
        Public Property FaceIndex As Integer
        Public Property Mesh As Mesh
        ''' <summary>Weights of the face's corners A, B, C, D at Point.</summary>
        Public Property T As Double()
    End Class

    <Serializable>
    Partial Public Class Mesh
        Inherits GeometryBase
        Friend m_vertices As New List(Of Point3f)
        Friend m_faces As New List(Of MeshFace)
        Friend m_normals As New List(Of Vector3f)

        Public ReadOnly Property Vertices As MeshVertexList
            Get
                Return New MeshVertexList(Me)
            End Get
        End Property
        Public ReadOnly Property Faces As MeshFaceList
            Get
                Return New MeshFaceList(Me)
            End Get
        End Property
        Public ReadOnly Property Normals As MeshVertexNormalList
            Get
                Return New MeshVertexNormalList(Me)
            End Get
        End Property
        Friend Overrides Function BoundingPoints() As IEnumerable(Of Point3d)
            Return m_vertices.Select(Function(v) CType(v, Point3d))
        End Function
        Public Overrides Function Transform(xform As Transform) As Boolean
            ' Stored vertex normals are thrown away and recomputed from the moved faces, so
            ' normals set by hand are lost. RhinoCommon transforms the stored normals instead.
            For i As Integer = 0 To m_vertices.Count - 1
                m_vertices(i) = CType(xform * CType(m_vertices(i), Point3d), Point3f)
            Next
            If m_normals.Count > 0 Then Normals.ComputeNormals()
            Return True
        End Function
        Friend Overrides Function MorphPoints(f As Func(Of Point3d, Point3d)) As Boolean
            For i As Integer = 0 To m_vertices.Count - 1
                m_vertices(i) = CType(f(m_vertices(i)), Point3f)
            Next
            If m_normals.Count > 0 Then Normals.ComputeNormals()
            Return True
        End Function
        Public Function DuplicateMesh() As Mesh
            Return DirectCast(Duplicate(), Mesh)
        End Function
        Public Sub Append(other As Mesh)
            If other Is Nothing Then Return
            ' When either mesh has normals, all normals are recomputed from the faces, which drops
            ' any custom normals of both meshes. RhinoCommon keeps each mesh's own normals when
            ' appending.
            Dim n As Integer = m_vertices.Count
            m_vertices.AddRange(other.m_vertices)
            m_faces.AddRange(other.m_faces.Select(Function(f) New MeshFace(f.A + n, f.B + n, f.C + n, f.D + n)))
            If m_normals.Count > 0 OrElse other.m_normals.Count > 0 Then Normals.ComputeNormals()
        End Sub
        Public Sub Append(meshes As IEnumerable(Of Mesh))
            For Each m As Mesh In meshes
                Append(m)
            Next
        End Sub
        Public Function Compact() As Boolean
            ' This stub does nothing and reports success. RhinoCommon's Compact removes unused
            ' vertices and invalid faces.
            Return True
        End Function
        Public Sub Flip(vertexNormals As Boolean, faceNormals As Boolean, faceOrientation As Boolean)
            ' faceNormals is ignored because this stub keeps no face normals, while RhinoCommon
            ' flips those too.
            If faceOrientation Then
                For i As Integer = 0 To m_faces.Count - 1
                    Dim f As MeshFace = m_faces(i)
                    m_faces(i) = If(f.IsTriangle, New MeshFace(f.A, f.C, f.B), New MeshFace(f.A, f.D, f.C, f.B))
                Next
            End If
            If vertexNormals Then
                For i As Integer = 0 To m_normals.Count - 1
                    m_normals(i) = New Vector3f(-m_normals(i).X, -m_normals(i).Y, -m_normals(i).Z)
                Next
            End If
        End Sub
        Friend Iterator Function Triangles() As IEnumerable(Of Integer())
            For i As Integer = 0 To m_faces.Count - 1
                Dim f As MeshFace = m_faces(i)
                Yield {f.A, f.B, f.C, i}
                If f.IsQuad Then Yield {f.A, f.C, f.D, i}
            Next
        End Function
        ''' <summary>1 when the faces enclose volume facing out, -1 facing in, 0 when there is none.</summary>
        Public Function SolidOrientation() As Integer
            ' This returns the sign of the summed signed volumes whether or not the mesh is
            ' closed, so an open mesh can give 1 or -1 here. RhinoCommon returns 0 for a mesh that
            ' is not a closed solid.
            Dim vol As Double = 0
            For Each t As Integer() In Triangles()
                Dim a As New Vector3d(m_vertices(t(0))), b As New Vector3d(m_vertices(t(1))), c As New Vector3d(m_vertices(t(2)))
                vol += a * Vector3d.CrossProduct(b, c)
            Next
            Return Math.Sign(vol)
        End Function
        Public Function ClosestMeshPoint(testPoint As Point3d, maximumDistance As Double) As MeshPoint
            Dim best As MeshPoint = Nothing
            Dim bestD As Double = Double.MaxValue
            For Each t As Integer() In Triangles()
                Dim p As Point3d = ClosestOnTriangle(testPoint, m_vertices(t(0)), m_vertices(t(1)), m_vertices(t(2)))
                Dim d As Double = p.DistanceTo(testPoint)
                If d < bestD Then bestD = d : best = New MeshPoint With {.Point = p, .FaceIndex = t(3), .Mesh = Me, .T = Weights(p, t)}
            Next
            If best Is Nothing OrElse (maximumDistance > 0 AndAlso bestD > maximumDistance) Then Return Nothing
            Return best
        End Function
        Public Function ClosestPoint(testPoint As Point3d) As Point3d
            Dim mp As MeshPoint = ClosestMeshPoint(testPoint, 0)
            Return If(mp Is Nothing, Point3d.Unset, mp.Point)
        End Function
        ''' <summary>Barycentric weights of p in triangle t, placed at the face corners the triangle uses.</summary>
        Private Function Weights(p As Point3d, t As Integer()) As Double()
            Dim a As Point3d = m_vertices(t(0)), b As Point3d = m_vertices(t(1)), c As Point3d = m_vertices(t(2))
            Dim n As Vector3d = Vector3d.CrossProduct(b - a, c - a)
            Dim nn As Double = n * n
            Dim w() As Double = {0, 0, 0, 0}
            If nn = 0 Then w(0) = 1 : Return w
            Dim wb As Double = (Vector3d.CrossProduct(p - a, c - a) * n) / nn, wc As Double = (Vector3d.CrossProduct(b - a, p - a) * n) / nn
            Dim f As MeshFace = m_faces(t(3))
            Dim slots() As Integer = If(t(1) = f.B, {0, 1, 2}, {0, 2, 3})
            w(slots(0)) = 1 - wb - wc : w(slots(1)) += wb : w(slots(2)) += wc
            Return w
        End Function
        Private Shared Function ClosestOnTriangle(p As Point3d, a As Point3d, b As Point3d, c As Point3d) As Point3d
            Dim n As Vector3d = Vector3d.CrossProduct(b - a, c - a)
            If n.Unitize() Then
                Dim q As Point3d = p - ((p - a) * n) * n
                If Vector3d.CrossProduct(b - a, q - a) * n >= 0 AndAlso Vector3d.CrossProduct(c - b, q - b) * n >= 0 AndAlso Vector3d.CrossProduct(a - c, q - c) * n >= 0 Then Return q
            End If
            Dim best As Point3d = New Line(a, b).ClosestPoint(p, True)
            For Each e As Line In {New Line(b, c), New Line(c, a)}
                Dim q As Point3d = e.ClosestPoint(p, True)
                If q.DistanceTo(p) < best.DistanceTo(p) Then best = q
            Next
            Return best
        End Function
        ''' <summary>Mesh offsets need the CAD system: none here.</summary>
        Public Function Offset(distance As Double) As Mesh
            Return Nothing
        End Function
        Public Function Offset(distance As Double, solidify As Boolean) As Mesh
            Return Nothing
        End Function
        Public Function GetOutlines(plane As Plane) As Polyline()
            Return New Polyline() {}
        End Function
        Public Shared Function CreateFromBrep(brep As Brep, Optional meshingParameters As Object = Nothing) As Mesh()
            Return New Mesh() {}
        End Function
        Public Shared Function CreateFromSubD(subd As SubD, displayDensity As Integer) As Mesh
            Return Nothing
        End Function
        Public Shared Function QuadRemeshBrep(brep As Brep, parameters As QuadRemeshParameters) As Mesh
            Return Nothing
        End Function
        Public Shared Function QuadRemeshBrep(brep As Brep, parameters As QuadRemeshParameters, guideCurves As IEnumerable(Of Curve)) As Mesh
            Return Nothing
        End Function
    End Class

    Public Enum SubDEdgeTag
        Unset = 0
        Smooth = 1
        Crease = 2
    End Enum

    Partial Public Class SubDCreationOptions
        Public Enum InteriorCreaseOption
            Unset = 0
            None = 1
            AtMeshCrease = 2
            AtMeshEdge = 3
            AtMeshDoubleEdge = 4
        End Enum
        Public Enum ConvexCornerOption
            Unset = 0
            None = 1
            AtMeshCorner = 2
        End Enum
        Public Property InterpolateMeshVertices As Boolean
        Public Property InteriorCreaseTest As InteriorCreaseOption = InteriorCreaseOption.None
        Public Property ConvexCornerTest As ConvexCornerOption = ConvexCornerOption.None
    End Class

    ''' <summary>An edge of a SubD's control net, between two of its vertices.</summary>
    <Serializable>
    Partial Public Class SubDEdge
        Friend ReadOnly m_a, m_b As SubDVertex
        Public Property Tag As SubDEdgeTag = SubDEdgeTag.Smooth
        Friend Sub New(a As SubDVertex, b As SubDVertex)
            m_a = a : m_b = b
        End Sub
        Public ReadOnly Property ControlNetLine As Line
            Get
                Return New Line(m_a.ControlNetPoint, m_b.ControlNetPoint)
            End Get
        End Property
    End Class

    Public Enum SubDVertexTag
        Unset = 0
        Smooth = 1
        Crease = 2
        Corner = 3
        Dart = 4
    End Enum

    <Serializable>
    Partial Public Class SubDVertex
        Public ReadOnly Property Id As UInteger
        Public ReadOnly Property ControlNetPoint As Point3d
        Public Property Tag As SubDVertexTag = SubDVertexTag.Smooth
        Friend Sub New(id As UInteger, location As Point3d)
            Me.Id = id : _ControlNetPoint = location
        End Sub
        Public Function SetControlNetPoint(position As Point3d, bClearNeighborhoodCache As Boolean) As Boolean
            _ControlNetPoint = position
            Return True
        End Function
        ''' <summary>The limit surface needs the CAD system; the control net point stands in for it.</summary>
        Public Function SurfacePoint() As Point3d
            Return ControlNetPoint
        End Function
    End Class

    <Serializable>
    Partial Public Class SubD
        Inherits GeometryBase
        Friend m_vertices As New List(Of SubDVertex)
        Friend m_edges As New List(Of SubDEdge)
        Public ReadOnly Property Edges As SubDEdgeList
            Get
                Return New SubDEdgeList(m_edges)
            End Get
        End Property
        Public ReadOnly Property Vertices As SubDVertexList
            Get
                Return New SubDVertexList(m_vertices)
            End Get
        End Property
        Friend Overrides Function BoundingPoints() As IEnumerable(Of Point3d)
            Return m_vertices.Select(Function(v) v.ControlNetPoint)
        End Function
        Public Overrides Function Transform(xform As Transform) As Boolean
            For Each v As SubDVertex In m_vertices
                v.SetControlNetPoint(xform * v.ControlNetPoint, False)
            Next
            Return True
        End Function
        Friend Overrides Function MorphPoints(f As Func(Of Point3d, Point3d)) As Boolean
            For Each v As SubDVertex In m_vertices
                v.SetControlNetPoint(f(v.ControlNetPoint), False)
            Next
            Return True
        End Function
        Public Sub UpdateSurfaceMeshCache(lazyUpdate As Boolean)
        End Sub
        ''' <summary>The SubD's control net is the mesh's vertices (ids from 1) and edges; the options are not kept.</summary>
        Public Shared Function CreateFromMesh(mesh As Mesh, Optional options As SubDCreationOptions = Nothing) As SubD
            If mesh Is Nothing Then Return Nothing
            Dim s As New SubD
            For i As Integer = 0 To mesh.m_vertices.Count - 1
                s.m_vertices.Add(New SubDVertex(CUInt(i + 1), mesh.m_vertices(i)))
            Next
            Dim te As New Collections.MeshTopologyEdgeList(mesh)
            For i As Integer = 0 To te.Count - 1
                Dim e As Tuple(Of Integer, Integer) = te.m_edges(i)
                s.m_edges.Add(New SubDEdge(s.m_vertices(e.Item1), s.m_vertices(e.Item2)))
            Next
            Return s
        End Function
        ''' <summary>SubD offsets need the CAD system: none here.</summary>
        Public Function Offset(distance As Double, solidify As Boolean) As SubD
            Return Nothing
        End Function
        ''' <summary>SubD surfaces need the CAD system: none here.</summary>
        Public Function ToBrep() As Brep
            Return Nothing
        End Function
        Public Function DuplicateEdgeCurves(boundaryOnly As Boolean, interiorOnly As Boolean, smoothOnly As Boolean, sharpOnly As Boolean, creaseOnly As Boolean, clampEnds As Boolean) As Curve()
            Return New Curve() {}
        End Function
        Public Function ToBrep(options As Object) As Brep
            Return Nothing
        End Function
    End Class

End Namespace

Namespace Rhino.Geometry.Collections
    <Serializable>
    Partial Public Class MeshVertexList
        Implements IEnumerable(Of Point3f)
        Private ReadOnly m_mesh As Mesh
        Friend Sub New(mesh As Mesh)
            m_mesh = mesh
        End Sub
        Public ReadOnly Property Count As Integer
            Get
                Return m_mesh.m_vertices.Count
            End Get
        End Property
        Default Public Property Item(index As Integer) As Point3f
            Get
                Return m_mesh.m_vertices(index)
            End Get
            Set(value As Point3f)
                m_mesh.m_vertices(index) = value
            End Set
        End Property
        Public Function Add(x As Double, y As Double, z As Double) As Integer
            m_mesh.m_vertices.Add(New Point3f(CSng(x), CSng(y), CSng(z)))
            Return m_mesh.m_vertices.Count - 1
        End Function
        Public Function Add(vertex As Point3d) As Integer
            Return Add(vertex.X, vertex.Y, vertex.Z)
        End Function
        Public Function Add(vertex As Point3f) As Integer
            Return Add(vertex.X, vertex.Y, vertex.Z)
        End Function
        Public Function SetVertex(index As Integer, vertex As Point3d) As Boolean
            m_mesh.m_vertices(index) = CType(vertex, Point3f)
            Return True
        End Function
        Public Function GetEnumerator() As IEnumerator(Of Point3f) Implements IEnumerable(Of Point3f).GetEnumerator
            Return m_mesh.m_vertices.GetEnumerator()
        End Function
        Private Function GetEnumerator1() As IEnumerator Implements IEnumerable.GetEnumerator
            Return GetEnumerator()
        End Function
    End Class

    <Serializable>
    Partial Public Class MeshFaceList
        Implements IEnumerable(Of MeshFace)
        Private ReadOnly m_mesh As Mesh
        Friend Sub New(mesh As Mesh)
            m_mesh = mesh
        End Sub
        Public ReadOnly Property Count As Integer
            Get
                Return m_mesh.m_faces.Count
            End Get
        End Property
        Default Public Property Item(index As Integer) As MeshFace
            Get
                Return m_mesh.m_faces(index)
            End Get
            Set(value As MeshFace)
                m_mesh.m_faces(index) = value
            End Set
        End Property
        Public Function GetFace(index As Integer) As MeshFace
            Return m_mesh.m_faces(index)
        End Function
        Public Function AddFace(face As MeshFace) As Integer
            m_mesh.m_faces.Add(face)
            Return m_mesh.m_faces.Count - 1
        End Function
        Public Function AddFace(a As Integer, b As Integer, c As Integer) As Integer
            Return AddFace(New MeshFace(a, b, c))
        End Function
        Public Function AddFace(a As Integer, b As Integer, c As Integer, d As Integer) As Integer
            Return AddFace(New MeshFace(a, b, c, d))
        End Function
        Public Function GetEnumerator() As IEnumerator(Of MeshFace) Implements IEnumerable(Of MeshFace).GetEnumerator
            Return m_mesh.m_faces.GetEnumerator()
        End Function
        Private Function GetEnumerator1() As IEnumerator Implements IEnumerable.GetEnumerator
            Return GetEnumerator()
        End Function
    End Class

    <Serializable>
    Partial Public Class MeshVertexNormalList
        Private ReadOnly m_mesh As Mesh
        Friend Sub New(mesh As Mesh)
            m_mesh = mesh
        End Sub
        Public ReadOnly Property Count As Integer
            Get
                Return m_mesh.m_normals.Count
            End Get
        End Property
        ''' <summary>
        ''' Normals are read-only by index here. RhinoCommon lets a normal be set through this
        ''' indexer.
        ''' </summary>
        Default Public ReadOnly Property Item(index As Integer) As Vector3f
            Get
                Return m_mesh.m_normals(index)
            End Get
        End Property
        ''' <summary>Each vertex normal is the sum of its faces' area-weighted normals, unitized.</summary>
        Public Function ComputeNormals() As Boolean
            Dim acc(m_mesh.m_vertices.Count - 1) As Vector3d
            For Each t As Integer() In m_mesh.Triangles()
                Dim a As Point3d = m_mesh.m_vertices(t(0))
                Dim n As Vector3d = Vector3d.CrossProduct(CType(m_mesh.m_vertices(t(1)), Point3d) - a, CType(m_mesh.m_vertices(t(2)), Point3d) - a)
                For k As Integer = 0 To 2
                    acc(t(k)) += n
                Next
            Next
            m_mesh.m_normals.Clear()
            For Each v As Vector3d In acc
                v.Unitize()
                m_mesh.m_normals.Add(CType(v, Vector3f))
            Next
            Return m_mesh.m_faces.Count > 0
        End Function
    End Class

    <Serializable>
    Partial Public Class SubDEdgeList
        Inherits ObjectModel.ReadOnlyCollection(Of SubDEdge)
        Friend Sub New(edges As IList(Of SubDEdge))
            MyBase.New(edges)
        End Sub
        Public Function SetEdgeTags(edges As IEnumerable(Of SubDEdge), edgeTag As SubDEdgeTag) As UInteger
            Dim n As UInteger = 0
            For Each e As SubDEdge In edges
                e.Tag = edgeTag : n += 1UI
            Next
            Return n
        End Function
    End Class

    <Serializable>
    Partial Public Class SubDVertexList
        Private ReadOnly m_list As List(Of SubDVertex)
        Friend Sub New(list As List(Of SubDVertex))
            m_list = list
        End Sub
        Public ReadOnly Property Count As Integer
            Get
                Return m_list.Count
            End Get
        End Property
        Public ReadOnly Property First As SubDVertex
            Get
                Return m_list.FirstOrDefault()
            End Get
        End Property
        Public Function Find(id As UInteger) As SubDVertex
            Return m_list.FirstOrDefault(Function(v) v.Id = id)
        End Function
    End Class
End Namespace
