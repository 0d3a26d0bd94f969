' Members of Last that files of the first commit call and that no file declares (DESIGN.md, "Members that exist nowhere").
Imports Rhino
Imports Rhino.Geometry
Imports Rhino.DocObjects

Partial Public Class Last
    ' Part #43 (material thicknesses): MaterialThicknesses saves its box 45 here
    Public Property Thickness45 As Double
    ' Part #43 (AdjustMaterial): the last's body under the name AdjustMaterial reads it by
    Public Property StdBridge As Brep
        Get
            Return BL
        End Get
        Set(value As Brep)
            BL = value
        End Set
    End Property
End Class
