' Members of GradeFootwearForm that it calls and that no file declares (DESIGN.md, "Members that exist nowhere").
Imports Rhino.Geometry

Partial Public Class GradeFootwearForm
    ''' <summary>A linear dimension from p1 to p2 along the line, offset from it in the plane of the normal.</summary>
    Private Function CreateDimension(p1 As Point3d, p2 As Point3d, normal As Vector3d, offset As Double, line As Line) As LinearDimension
        Return BrepOperations.CreateLinearDimension(p1, p2, normal, offset, line.Direction)
    End Function
End Class
