' Members of Insert that files of the first commit call and that no file declares (DESIGN.md, "Members that exist nowhere").
Imports Rhino
Imports Rhino.Geometry
Imports Rhino.DocObjects

Partial Public Class Insert
    ' Part #41 (orthotics)
    Public Property SolidFoot As Brep
    Public Property SolePlateInsole As Brep
    ' The insole's thickness: the insert's shell.
    Public Function Thickness() As Double
        Return ShellThickness
    End Function
    ' The orthotic feature's size, place and display (AdjustOrthoticFeature), and its channel.
    Public Property InsertWidth As Double
    Public Property InsertLength As Double
    Public Property InsertHeight As Double
    Public Property InsertXDistance As Double
    Public Property InsertZDistance As Double
    Public Property InsertVisible As Boolean
    Public Property ChannelVisible As Boolean
    Public Property LeftFormFactor As Double
    Public Property RightFormFactor As Double
    Public Property ChannelDepth As Double
    Public Property ChannelWidth As Double
End Class
