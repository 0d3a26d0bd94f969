' Members of Insert that files of the first commit call and that no file declares (DESIGN.md, "Members that exist nowhere").
Imports Rhino
Imports Rhino.Geometry
Imports Rhino.DocObjects

Partial Public Class Insert
    ' Part #43 (material thicknesses): MaterialThicknesses saves its box 43 here
    Public Property Thickness43 As Double
    ' Part #43 (options): the document the options dialog binds the insert to before it rebuilds the last's shapes (not stored with the insert)
    <NonSerialized> Private _doc As RhinoDoc
    Public Property Doc As RhinoDoc
        Get
            Return _doc
        End Get
        Set(value As RhinoDoc)
            _doc = value
        End Set
    End Property
End Class
