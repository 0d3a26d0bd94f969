' Stand-in of the host's API (RhinoCommon): the face splits that the bottom's body designs
' (Bottom.DesignBodyForBottoms.vb, Bottom.DesignBodyForShoes.vb) call, and the offsets, pulls and SubD vertex edges of the shoe body
' design. A face split is modelling only the CAD system does and gives nothing here.
Namespace Rhino.Geometry
    Partial Public Class BrepFace
        Public Function Split(curves As IEnumerable(Of Curve), tolerance As Double) As Brep
            Return Nothing
        End Function
        ''' <summary>Each point moved to the closest point of the face.</summary>
        Public Function PullPointsToFace(points As IEnumerable(Of Point3d), tolerance As Double) As Point3d()
            Return points.Select(Function(p)
                                     Dim u, v As Double
                                     ClosestPoint(p, u, v)
                                     Return PointAt(u, v)
                                 End Function).ToArray()
        End Function
    End Class

    Partial Public Class Curve
        ''' <summary>Offsetting on a surface needs the CAD system: nothing here, as on a face.</summary>
        Public Function OffsetOnSurface(surface As Surface, distance As Double, fittingTolerance As Double) As Curve()
            Return Nothing
        End Function
    End Class

    Partial Public Class Brep
        ''' <summary>An offset solid of a face needs the CAD system: none here.</summary>
        Public Shared Function CreateFromOffsetFace(face As BrepFace, offsetDistance As Double, offsetTolerance As Double, bothSides As Boolean, createSolid As Boolean) As Brep
            Return Nothing
        End Function
        ''' <summary>Splitting a brep by curves needs the CAD system: no pieces here.</summary>
        Public Function Split(splitters As IEnumerable(Of Curve), intersectionTolerance As Double) As Brep()
            Return New Brep() {}
        End Function
    End Class

    Partial Public Class SubDVertex
        ''' <summary>The edges at the vertex come from the SubD's topology, which the stand-in does not keep per vertex: none.</summary>
        Public ReadOnly Property Edges As IEnumerable(Of SubDEdge)
            Get
                Return New SubDEdge() {}
            End Get
        End Property
    End Class
End Namespace

Namespace Rhino.Geometry.Intersect
    Partial Public NotInheritable Class Intersection
        ''' <summary>A brep and a surface meet where only the CAD system can tell: no curves, no points.</summary>
        Public Shared Function BrepSurface(brep As Brep, surface As Surface, tolerance As Double, ByRef intersectionCurves As Curve(), ByRef intersectionPoints As Point3d()) As Boolean
            intersectionCurves = New Curve() {}
            intersectionPoints = New Point3d() {}
            Return False
        End Function
    End Class
End Namespace
