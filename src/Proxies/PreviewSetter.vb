''' <summary>
''' Constrains a point-picking getter to a mesh; when allowPickingPointOffObject is True, picks off
''' the mesh are also accepted, and the Boolean tells whether the constraint was set.
''' </summary>
Friend NotInheritable Class PreviewSetter
    Friend Shared Function Invoke(g As Rhino.Input.Custom.GetPoint, mesh As Rhino.Geometry.Mesh, allowPickingPointOffObject As Boolean) As Boolean
        Return g.Constrain(mesh, allowPickingPointOffObject)
    End Function
End Class
