' Members of Bottom that files of the first commit call and that no file declares (DESIGN.md, "Members that exist nowhere").
Imports Rhino
Imports Rhino.Geometry
Imports Rhino.DocObjects

Partial Public Class Bottom
    ' Part #41 (orthotics)
    Public Property FlattenDepth As Double
    Public Property LateralWall As String
    ' The bottom is valid when its main body is a valid brep.
    Public Function IsValid() As Boolean
        Return BodyMain IsNot Nothing AndAlso BodyMain.IsValid
    End Function
    Public Function SoleBrep() As Brep
        Return SoleBottom
    End Function
    Public Function SideBrep() As Brep
        Return BottomSideWall
    End Function
    Public Function BlandBrep() As Brep
        Return BodyMain
    End Function
    Public Function OffsetDistance() As Double
        Return SoleWallThicknessOffset
    End Function
End Class
