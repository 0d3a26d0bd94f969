''' <summary>
''' Both methods store value in PreviousIsLayerFootSurfacesOrigVisible; despite the class name, they
''' touch no texture.
''' </summary>
Friend NotInheritable Class TextureWriter
    Friend Shared Sub Write(s As DocumentSettings, value As Boolean)
        s.PreviousIsLayerFootSurfacesOrigVisible = value
    End Sub
    Friend Shared Sub SetEnabled(s As DocumentSettings, value As Boolean)
        s.PreviousIsLayerFootSurfacesOrigVisible = value
    End Sub
End Class
