' Members of Bottom that files of the first commit call and that no file declares (DESIGN.md, "Members that exist nowhere").
Imports Rhino
Imports Rhino.Geometry
Imports Rhino.DocObjects

Partial Public Class Bottom
    ' Part #40 (feet): the part's document objects as the edit-curve command draws, highlights,
    ' selects, shows and hides them (PartDocumentObjects).
    Friend Sub Draw(doc As RhinoDoc)
        PartDocumentObjects.Draw(Me, doc)
    End Sub
    Friend Sub Highlight(doc As RhinoDoc)
        PartDocumentObjects.Highlight(Me, doc)
    End Sub
    Friend Sub SelectObjects(doc As RhinoDoc, addToSelection As Boolean)
        PartDocumentObjects.SelectObjects(Me, doc, addToSelection)
    End Sub
End Class
