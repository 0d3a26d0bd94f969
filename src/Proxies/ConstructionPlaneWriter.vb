''' <summary>
''' Sets the construction plane of the active view's active viewport only; other viewports keep
''' their own.
''' </summary>
Friend NotInheritable Class ConstructionPlaneWriter
    Friend Shared Sub SetPlane(doc As Rhino.RhinoDoc, plane As Rhino.Geometry.Plane)
        doc.Views.ActiveView.ActiveViewport.SetConstructionPlane(plane)
    End Sub
End Class
