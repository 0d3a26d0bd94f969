' Members of Insert that files of the first commit call and that no file declares (DESIGN.md, "Members that exist nowhere").
Imports Rhino
Imports Rhino.Geometry
Imports Rhino.DocObjects

Partial Public Class Insert
    ' Part #43 (material thicknesses): MaterialThicknesses saves its box 43 here
    Public Property Thickness43 As Double
End Class
