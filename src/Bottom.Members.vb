' Members of Bottom that files of the first commit call and that no file declares (DESIGN.md, "Members that exist nowhere").
Imports Rhino
Imports Rhino.Geometry
Imports Rhino.DocObjects

Partial Public Class Bottom
    ' Part #43 (material thicknesses): the dialog MaterialThicknesses saves its boxes here, box N into ThicknessN
    Public Property Thickness1 As Double
    Public Property Thickness3 As Double
    Public Property Thickness5 As Double
    Public Property Thickness7 As Double
    Public Property Thickness9 As Double
    Public Property Thickness11 As Double
    Public Property Thickness14 As Double
    Public Property Thickness17 As Double
    Public Property Thickness19 As Double
    Public Property Thickness20 As Double
    Public Property Thickness22 As Double
    Public Property Thickness24 As Double
    Public Property Thickness28 As Double
    Public Property Thickness30 As Double
    Public Property Thickness32 As Double
    Public Property Thickness35 As Double
    Public Property Thickness38 As Double
    Public Property Thickness40 As Double
End Class
