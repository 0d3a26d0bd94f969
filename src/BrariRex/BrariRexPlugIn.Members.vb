' Members of BrariRexPlugIn that files of the first commit call and that no file declares (DESIGN.md, "Members that exist nowhere").
Imports Rhino
Imports Rhino.Geometry
Imports Rhino.DocObjects

Namespace BrariRex
Partial Public Class BrariRexPlugIn
End Class
End Namespace
