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
End Class
