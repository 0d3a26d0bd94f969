''' <summary>
''' SetColor sets no color. It switches the ground plane's Enabled flag to value.
''' </summary>
Friend NotInheritable Class MaterialColorSetter
    Friend Shared Sub SetColor(plane As Rhino.Render.GroundPlane, value As Boolean)
        plane.Enabled = value
    End Sub
End Class
