' Members of Last that files of the first commit call and that no file declares (DESIGN.md, "Members that exist nowhere").
Imports Rhino
Imports Rhino.Geometry
Imports Rhino.DocObjects

Partial Public Class Last
    ' Part #40 (feet): where the foot is placed against the last (Foot.5, Foot.8).
    Public Property HeelPoint As Point3d
    Public Property BallPoint As Point3d
    Public Property BackPoint As Rhino.Geometry.Point
    Public Property FrontPoint As Rhino.Geometry.Point
    Public Property OffsetDistance As Double
    Public Property OffsetAngle As Double
    Public Property Allowance As Double
    Public Property Size As Double
    ''' <summary>The last's Positioned flag, under the name the 3D foot's posture step reads.</summary>
    Friend ReadOnly Property IsPositioned As Boolean
        Get
            Return Positioned
        End Get
    End Property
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
End Class
