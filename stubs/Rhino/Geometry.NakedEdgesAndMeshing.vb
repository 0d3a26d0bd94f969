' Stand-in for RhinoCommon's Brep members that the orthotic, sandal and flattening commands call: naked edges (an open brep's
' edges all are naked, a closed one has none, as the stand-in keeps no face adjacency).
Namespace Rhino.Geometry

    Partial Public Class Brep
        Public Function DuplicateNakedEdgeCurves(nakedOuter As Boolean, nakedInner As Boolean) As Curve()
            If m_solid OrElse Not nakedOuter Then Return New Curve() {}
            Return m_edges.Select(Function(e) e.m_crv.DuplicateCurve()).ToArray()
        End Function
    End Class
End Namespace

Namespace Rhino.Geometry
    ' Meshing, solids and booleans need the CAD system: the stand-in makes none.
    Public Class MeshingParameters
        Public Sub New()
        End Sub
        Public Sub New(density As Double)
            Me.RelativeTolerance = density
        End Sub
        Public Property RelativeTolerance As Double
    End Class

    Partial Public Class Mesh
        Public Shared Function CreateFromSurface(surface As Surface, meshingParameters As MeshingParameters) As Mesh
            Return Nothing
        End Function
    End Class

    Partial Public Class Brep
        Public Shared Function CreateBooleanDifference(firstBrep As Brep, secondBrep As Brep, tolerance As Double, manifoldOnly As Boolean) As Brep()
            Return New Brep() {}
        End Function
    End Class

    Partial Public MustInherit Class Curve
        ' Division by length: the curve's own division, then the points at those parameters,
        ' reversed when asked.
        Public Function DivideByLength(segmentLength As Double, includeEnds As Boolean, reverse As Boolean, ByRef points As Point3d()) As Double()
            Dim t As Double() = DivideByLength(segmentLength, includeEnds)
            If t Is Nothing Then points = Nothing : Return Nothing
            If reverse Then Array.Reverse(t)
            points = t.Select(Function(x) PointAt(x)).ToArray()
            Return t
        End Function
    End Class
End Namespace

Namespace Rhino.Geometry
    Public Class MeshBooleanOptions
        Public Property Tolerance As Double
    End Class

    Partial Public Class Mesh
        ' Mesh booleans need the CAD system: the stand-in makes none and answers Nothing.
        Public Shared Function CreateBooleanDifference(firstSet As IEnumerable(Of Mesh), secondSet As IEnumerable(Of Mesh), options As MeshBooleanOptions, ByRef commandResult As Rhino.Commands.Result) As Mesh()
            commandResult = Rhino.Commands.Result.Nothing
            Return New Mesh() {}
        End Function
    End Class
End Namespace

Namespace Rhino.Geometry
    Partial Public Class Brep
        Public Shared Function CreateBooleanDifference(firstSet As IEnumerable(Of Brep), secondSet As IEnumerable(Of Brep), tolerance As Double, manifoldOnly As Boolean) As Brep()
            Return New Brep() {}
        End Function
    End Class

    Partial Public MustInherit Class Surface
        ' Rebuilding a surface is surface modelling the CAD system does: none here.
        Public Function Rebuild(uDegree As Integer, vDegree As Integer, uPointCount As Integer, vPointCount As Integer) As NurbsSurface
            Return Nothing
        End Function
    End Class

    Partial Public MustInherit Class Curve
        ' The polyline through the curve's own sample points (the stand-in's approximation).
        Public Function ToPolyline(tolerance As Double, angleTolerance As Double, minimumLength As Double, maximumLength As Double) As PolylineCurve
            Return New PolylineCurve(SampleParameters().Select(Function(t) PointAt(t)))
        End Function
    End Class

    Partial Public Class Mesh
    End Class

    Partial Public Class SubDEdge
        ' The edge's limit curve needs the CAD system's SubD surface: none here.
        Public Function ToNurbsCurve(clampEnds As Boolean) As NurbsCurve
            Return Nothing
        End Function
    End Class
End Namespace

Namespace Rhino.Geometry
    Partial Public MustInherit Class Curve
        ' Soft editing reshapes the curve, which the CAD system does: none here.
        Public Shared Function CreateSoftEditCurve(curve As Curve, t As Double, delta As Vector3d, length As Double, fixEnds As Boolean) As Curve
            Return Nothing
        End Function
    End Class
End Namespace

Namespace Rhino.Geometry
    Partial Public Class Mesh
        ' Contouring a mesh is an intersection the CAD system does: none here.
        Public Shared Function CreateContourCurves(meshToContour As Mesh, sectionPlane As Plane) As Curve()
            Return New Curve() {}
        End Function
    End Class
End Namespace

Namespace Rhino.Geometry
    Public Enum BrepSolidOrientation
        Unknown = 0
        Outward = 1
        Inward = -1
        None = 2
    End Enum

    Partial Public Class Brep
        ' A closed box of the stand-in faces outward; an open brep has no solid orientation.
        Public ReadOnly Property SolidOrientation As BrepSolidOrientation
            Get
                Return If(m_solid, BrepSolidOrientation.Outward, BrepSolidOrientation.None)
            End Get
        End Property
    End Class
End Namespace

Namespace Rhino.Geometry
    Partial Public MustInherit Class Surface
        ' Lofting a curve to a point is surface modelling the CAD system does: none here.
        Public Shared Function CreateExtrusionToPoint(profile As Curve, apexPoint As Point3d) As Surface
            Return Nothing
        End Function
    End Class

    Partial Public Class Brep
        ' Sweeps are surface modelling the CAD system does: none here.
        Public Shared Function CreateFromSweep(rail As Curve, shape As Curve, closed As Boolean, tolerance As Double) As Brep()
            Return New Brep() {}
        End Function
        Public Shared Function CreateFromSweep(rail As Curve, shapes As IEnumerable(Of Curve), closed As Boolean, tolerance As Double) As Brep()
            Return New Brep() {}
        End Function
    End Class

    Partial Public Class SubD
        ' The stand-in keeps no SubD face orientation: there is nothing to turn.
        Public Function Flip() As Boolean
            Return True
        End Function
    End Class
End Namespace

Namespace Rhino.Geometry.Collections
    Partial Public Class NurbsSurfacePointList
        Public Function GetPoint(u As Integer, v As Integer, ByRef point As Point3d) As Boolean
            If u < 0 OrElse v < 0 OrElse u >= CountU OrElse v >= CountV Then Return False
            point = GetControlPoint(u, v).Location
            Return True
        End Function
    End Class
End Namespace
