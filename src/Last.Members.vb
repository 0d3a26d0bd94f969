' Members of Last that files of the first commit call and that no file declares (DESIGN.md, "Members that exist nowhere").
Imports Rhino
Imports Rhino.Geometry
Imports Rhino.DocObjects

Partial Public Class Last
    ' Part #41 (orthotics)
    Public Property FlattenDepth As Double
    Public Property MedialWall As String
    Public Property LateralWall As String
    ' The last's pieces as the gaze and flatten commands (CommandEvents) name them.
    Public Function HasGeometry() As Boolean
        Return BL IsNot Nothing
    End Function
    Public Function QuadCount() As Integer
        Return QuadMeshCount
    End Function
    Public Function TopBrep() As Brep
        Return BLT
    End Function
    Public Function BottomBrep() As Brep
        Return BLB
    End Function
    Public Function BlandBrep() As Brep
        Return BL
    End Function
    Public Function SideBrep() As Brep
        Return BLS
    End Function
    Public Function SideCBrep() As Brep
        Return BLCm
    End Function
    Public Function SideLBrep() As Brep
        Return BLCl
    End Function
    Public Function SplitTopBrep() As Brep
        Return BLTW
    End Function
    Public Function SplitSideBrep() As Brep
        Return BLSNoTop
    End Function
    Public Function InvertBottomBrep() As Brep
        Return BLBPatched
    End Function
    Public Function BackBottomBrep() As Brep
        Return BLBW
    End Function
    Public Function AllBrep() As Brep
        Return BLJoinedWithBottom
    End Function
    Public Property IsFlat As Boolean
    Public Property IsSplitByVector As Boolean
    Public Property IsBackType As Boolean
    Public Property ArtStampEnabled As Boolean
    Public Property TremorEnabled As Boolean
    Public Property WavySurface As Surface
    Public Property BackWavySurface As Surface
    Public Property SplitWavySurface As Surface
    Public Property SplitBackWavySurface As Surface
    ' The flattening (FlattenLast): the curves that open the hanger hole, and the layout's offset.
    Public Property TopOpenCurve As Curve
    Public Property FrontOpenCurve As Curve
    Public Property RearOpenCurve As Curve
    Public Property SideOpenCurve As Curve
    Public Property LayoutOffset As Double
End Class
