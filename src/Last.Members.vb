' Members of Last that files of the first commit call and that no file declares (DESIGN.md, "Members that exist nowhere").
Imports Rhino
Imports Rhino.Geometry
Imports Rhino.DocObjects

Partial Public Class Last
    ' Part #43 (material thicknesses): MaterialThicknesses saves its box 45 here
    Public Property Thickness45 As Double
End Class
