''' <summary>
''' Forwards to Position3DFoot with the same arguments, exactly like FootBuilder.Build.
''' </summary>
Friend NotInheritable Class FootRotationApplier
    Friend Shared Sub Apply(foot As Foot, bringAlong2DFoot As Boolean, doc As Rhino.RhinoDoc)
        foot.Position3DFoot(bringAlong2DFoot, doc)
    End Sub
End Class
