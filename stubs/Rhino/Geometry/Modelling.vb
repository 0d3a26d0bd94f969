' Stand-in for RhinoCommon's modelling calls that only the CAD system can do (lofts, pipes, sweeps,
' extrusions to solids, offsets, booleans, trims, pulls and projections onto breps and meshes, hole
' filling): each returns Nothing, an empty result or False by design. Conversions that are plain
' geometry compute for real.
Namespace Rhino.Geometry

    Public Enum BlendType
        Fillet = 0
        Chamfer = 1
        Blend = 2
    End Enum

    Public Enum RailType
        DistanceFromEdge = 0
        RollingBall = 1
        DistanceBetweenRails = 2
    End Enum

    Public Enum ExtrudeCornerType
        None = 0
        Sharp = 1
        Round = 2
        Smooth = 3
        Chamfer = 4
    End Enum

    Partial Public Class Brep
        Public Shared Function CreateFromLoft(curves As IEnumerable(Of Curve), start As Point3d, [end] As Point3d, loftType As LoftType, closed As Boolean) As Brep()
            Return New Brep() {}
        End Function
        Public Shared Function CreatePipe(rail As Curve, radius As Double, localBlending As Boolean, cap As PipeCapMode, fitRail As Boolean, absoluteTolerance As Double, angleToleranceRadians As Double) As Brep()
            Return New Brep() {}
        End Function
        Public Shared Function CreateFromTaperedExtrude(curveToExtrude As Curve, distance As Double, direction As Vector3d, basePoint As Point3d, draftAngleRadians As Double, cornerType As ExtrudeCornerType, tolerance As Double, angleToleranceRadians As Double) As Brep()
            Return New Brep() {}
        End Function
        Public Shared Function CreateOffsetBrep(brep As Brep, distance As Double, solid As Boolean, extend As Boolean, tolerance As Double, ByRef outBlends As Brep(), ByRef outWalls As Brep()) As Brep()
            outBlends = New Brep() {} : outWalls = New Brep() {}
            Return New Brep() {}
        End Function
        Public Shared Function CreateBooleanUnion(breps As IEnumerable(Of Brep), tolerance As Double) As Brep()
            Return Nothing
        End Function
        Public Shared Function CreateBooleanIntersection(firstBrep As Brep, secondBrep As Brep, tolerance As Double) As Brep()
            Return Nothing
        End Function
        Public Shared Function TryConvertBrep(geometry As GeometryBase) As Brep
            If TypeOf geometry Is Brep Then Return DirectCast(geometry, Brep)
            If TypeOf geometry Is Surface Then Return CreateFromSurface(DirectCast(geometry, Surface))
            Return Nothing
        End Function
        Public Function Trim(cuttingPlane As Plane, intersectionTolerance As Double) As Brep()
            Return New Brep() {}
        End Function
        Public Function Trim(cutter As Brep, intersectionTolerance As Double) As Brep()
            Return New Brep() {}
        End Function
        ''' <summary>Turns the faces' normals.</summary>
        Public Sub Flip()
            For Each f As BrepFace In m_faces
                f.m_flipped = Not f.m_flipped
            Next
        End Sub
    End Class

    Partial Public Class BrepFace
        Friend m_flipped As Boolean
        Public Function CreateExtrusion(pathCurve As Curve, cap As Boolean) As Brep
            Return Nothing
        End Function
    End Class

    Partial Public Class Curve
        Public Function PullToBrepFace(face As BrepFace, tolerance As Double) As Curve()
            Return New Curve() {}
        End Function
        Public Function PullToMesh(mesh As Mesh, tolerance As Double) As PolylineCurve
            Return Nothing
        End Function
        Public Shared Function ProjectToBrep(curve As Curve, brep As Brep, direction As Vector3d, tolerance As Double) As Curve()
            Return New Curve() {}
        End Function
        Public Function OffsetOnSurface(face As BrepFace, distance As Double, fittingTolerance As Double) As Curve()
            Return Nothing
        End Function
        Public Shared Function CreateTweenCurves(curve0 As Curve, curve1 As Curve, numCurves As Integer, tolerance As Double) As Curve()
            Return New Curve() {}
        End Function
    End Class

    Partial Public Class NurbsCurve
        Public Shared Function CreateFromLine(line As Line) As NurbsCurve
            Return line.ToNurbsCurve()
        End Function
    End Class

    Partial Public Class Surface
        ''' <summary>The surface on a 17 by 17 grid of its points, degree 1 (exact for plane surfaces).</summary>
        Public Overridable Function ToNurbsSurface() As NurbsSurface
            Dim du As Interval = Domain(0), dv As Interval = Domain(1)
            Dim n As Integer = If(TypeOf Me Is PlaneSurface, 2, 17)
            Dim pts As New List(Of Point3d)
            For i As Integer = 0 To n - 1
                For j As Integer = 0 To n - 1
                    pts.Add(PointAt(du.ParameterAt(i / (n - 1)), dv.ParameterAt(j / (n - 1))))
                Next
            Next
            Return NurbsSurface.CreateFromPoints(pts, n, n, 1, 1)
        End Function
    End Class

    Partial Public Class NurbsSurface
        Public Overrides Function ToNurbsSurface() As NurbsSurface
            Return DirectCast(Duplicate(), NurbsSurface)
        End Function
    End Class

    Partial Public Class Mesh
        Public Function FillHoles() As Boolean
            Return False
        End Function
        ''' <summary>
        ''' Unwelding is not done here: the mesh stays unchanged and the result is always False,
        ''' whatever edges are given, whereas RhinoCommon splits the shared vertices along those
        ''' topology edges.
        ''' </summary>
        Public Function UnweldEdge(edgeIndices As IEnumerable(Of Integer), modifyNormals As Boolean) As Boolean
            Return False
        End Function
        Public ReadOnly Property TopologyEdges As Collections.MeshTopologyEdgeList
            Get
                Return New Collections.MeshTopologyEdgeList(Me)
            End Get
        End Property
    End Class

End Namespace

Namespace Rhino.Geometry.Collections
    ''' <summary>The mesh's distinct edges, in order of first use by the faces.</summary>
    Partial Public Class MeshTopologyEdgeList
        Private ReadOnly m_mesh As Mesh
        Friend ReadOnly m_edges As New List(Of Tuple(Of Integer, Integer))
        ''' <summary>
        ''' Edges are keyed on raw mesh vertex indices, ordered low to high, so two coincident but
        ''' unwelded vertices give separate edges here; RhinoCommon's topology edges join topology
        ''' vertices, which merge coincident mesh vertices, so edge counts and indices can differ
        ''' from the real class.
        ''' </summary>
        Friend Sub New(mesh As Mesh)
            m_mesh = mesh
            Dim seen As New HashSet(Of Tuple(Of Integer, Integer))
            For Each f As MeshFace In mesh.m_faces
                Dim vs() As Integer = If(f.IsTriangle, {f.A, f.B, f.C}, {f.A, f.B, f.C, f.D})
                For i As Integer = 0 To vs.Length - 1
                    Dim a As Integer = vs(i), b As Integer = vs((i + 1) Mod vs.Length)
                    Dim key As Tuple(Of Integer, Integer) = Tuple.Create(Math.Min(a, b), Math.Max(a, b))
                    If seen.Add(key) Then m_edges.Add(key)
                Next
            Next
        End Sub
        Public ReadOnly Property Count As Integer
            Get
                Return m_edges.Count
            End Get
        End Property
        Public Function EdgeLine(topologyEdgeIndex As Integer) As Line
            Dim e As Tuple(Of Integer, Integer) = m_edges(topologyEdgeIndex)
            Return New Line(m_mesh.m_vertices(e.Item1), m_mesh.m_vertices(e.Item2))
        End Function
    End Class
End Namespace

Namespace Rhino.Geometry
    ''' <summary>A planar curve extruded along its plane's normal.</summary>
    <Serializable>
    Partial Public Class Extrusion
        Inherits SumSurface
        Private Sub New(profile As Curve, direction As Vector3d)
            MyBase.New(profile, direction)
        End Sub
        ''' <summary>The normal comes from the curve's samples (Newell's method), else world Z; caps are not made.</summary>
        Public Shared Function Create(planarCurve As Curve, height As Double, cap As Boolean) As Extrusion
            If planarCurve Is Nothing Then Return Nothing
            Dim pts As Polyline = planarCurve.Samples()
            Dim n As Vector3d = Vector3d.Zero
            For i As Integer = 0 To pts.Count - 1
                Dim a As Point3d = pts(i), b As Point3d = pts((i + 1) Mod pts.Count)
                n += New Vector3d((a.Y - b.Y) * (a.Z + b.Z), (a.Z - b.Z) * (a.X + b.X), (a.X - b.X) * (a.Y + b.Y))
            Next
            If Not n.Unitize() Then n = Vector3d.ZAxis
            Return New Extrusion(planarCurve, n * height)
        End Function
    End Class

    Partial Public Class ShrinkWrapParameters
        Public Property TargetEdgeLength As Double
        Public Property Offset As Double
    End Class

    Partial Public Class Mesh
        Public Function ShrinkWrap(parameters As ShrinkWrapParameters) As Mesh
            ' Shrink-wrapping is not done here: the result is always Nothing, whatever the
            ' parameters, while RhinoCommon returns a new wrapped mesh.
            Return Nothing
        End Function
    End Class
End Namespace
