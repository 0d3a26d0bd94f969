' Members of Last that files of the first commit call and that no file declares (DESIGN.md, "Members that exist nowhere").
Imports Rhino
Imports Rhino.Geometry
Imports Rhino.DocObjects

Partial Public Class Last
    ' Part #41 (orthotics)
    Public Property FlattenDepth As Double
    Public Property MedialWall As String
    Public Property LateralWall As String
End Class
