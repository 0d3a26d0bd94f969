' Members of Bottom that files of the first commit call and that no file declares (DESIGN.md, "Members that exist nowhere").
Imports Rhino
Imports Rhino.Geometry
Imports Rhino.DocObjects

Partial Public Class Bottom
    ' Part #38 (commands that change the last)
    ' ChangeBottomStyle: the bottom's inclusion, its type number and its back-edge shape number.
    Public Property IsActive As Boolean
        Get
            Return IncludeBottom
        End Get
        Set(value As Boolean)
            IncludeBottom = value
        End Set
    End Property
    Public Property StyleValue As Double
        Get
            Return BottomTypeByNumber
        End Get
        Set(value As Double)
            BottomTypeByNumber = value
        End Set
    End Property
    Public Property EdgeValue As Double
        Get
            Return BackEdgeShapeByNumber
        End Get
        Set(value As Double)
            BackEdgeShapeByNumber = value
        End Set
    End Property
End Class
