''' <summary>
''' Apply only calls the Foot's CreateFootOutlineXY with the given document.
''' </summary>
Friend NotInheritable Class FootMaterialWriter
    Friend Shared Sub Apply(o As Foot, doc As Rhino.RhinoDoc)
        o.CreateFootOutlineXY(doc)
    End Sub
End Class
