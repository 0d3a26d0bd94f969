''' <summary>
''' Forwards to Foot.Position3DFoot with the same flag and document, like FootRotationApplier.
''' </summary>
Friend NotInheritable Class FootBuilder
    Friend Shared Sub Build(o As Foot, bringAlong2DFoot As Boolean, doc As Rhino.RhinoDoc)
        o.Position3DFoot(bringAlong2DFoot, doc)
    End Sub
End Class
