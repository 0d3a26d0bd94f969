' Members of Bottom that files of the first commit call and that no file declares (DESIGN.md, "Members that exist nowhere").
Imports Rhino
Imports Rhino.Geometry
Imports Rhino.DocObjects

Partial Public Class Bottom
    ' Part #39 (morph): AdjustBottomComponentParameterization's two settings, as its twin
    ' ChangeComponentParameterization writes them (the type by number, then the include flag).
    Friend Property Parameterization As Double
        Get
            Return BottomTypeByNumber
        End Get
        Set(value As Double)
            BottomTypeByNumber = value
        End Set
    End Property
    Friend Property Constrained As Boolean
        Get
            Return IncludeBottom
        End Get
        Set(value As Boolean)
            IncludeBottom = value
        End Set
    End Property
End Class
