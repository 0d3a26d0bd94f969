' Members of Insert that files of the first commit call and that no file declares (DESIGN.md, "Members that exist nowhere").
Imports Rhino
Imports Rhino.Geometry
Imports Rhino.DocObjects

Partial Public Class Insert
    ' Part #40 (feet): what lies under the 3D foot when it is placed on the insert (Foot.8).
    Public Property Enabled As Boolean
    Public Property HasShell As Boolean
    Public Property ShellCurve As Curve
    Public Property Thickness As Double
End Class
