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
    Friend Sub SetObjectsVisible(doc As RhinoDoc, visible As Boolean)
        PartDocumentObjects.SetVisible(PartDocumentObjects.DocumentObjects(Me, doc), doc, visible)
    End Sub
    ' The insert's outline: its curve objects.
    Friend Sub SetOutlineVisible(doc As RhinoDoc, visible As Boolean)
        PartDocumentObjects.SetVisible(PartDocumentObjects.DocumentObjects(Me, doc).Where(Function(o) TypeOf o.Geometry Is Rhino.Geometry.Curve), doc, visible)
    End Sub
End Class
