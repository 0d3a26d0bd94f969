''' <summary>
''' Sets the ground plane's Enabled flag, which is the same effect as MaterialColorSetter.SetColor.
''' </summary>
Friend NotInheritable Class MaterialStatusWriter
    Friend Shared Sub SetStatus(groundPlane As Rhino.Render.GroundPlane, value As Boolean)
        groundPlane.Enabled = value
    End Sub
End Class
