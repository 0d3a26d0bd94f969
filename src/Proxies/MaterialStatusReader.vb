''' <summary>
''' Returns the ground plane from the document's render settings, for MaterialStatusWriter or
''' MaterialColorSetter to toggle.
''' </summary>
Friend NotInheritable Class MaterialStatusReader
    Friend Shared Function [Get](doc As Rhino.RhinoDoc) As Rhino.Render.GroundPlane
        Return doc.RenderSettings.GroundPlane
    End Function
End Class
