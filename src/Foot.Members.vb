' Members of Foot that files of the first commit call and that no file declares (DESIGN.md, "Members that exist nowhere").
Imports Rhino
Imports Rhino.Geometry
Imports Rhino.DocObjects

Partial Public Class Foot
    ' Part #36 (main form): the calf and knee girths the panel shows beside the foot's other girths.
    Public Property CalfGirth As Double
    Public Property KneeGirth As Double
End Class
