Friend NotInheritable Class ddc
    ''' <summary>
    ''' Calls Position3DFoot on the foot with the bring-along flag and document.
    ''' </summary>
    Friend Shared Sub abco(foot As Foot, bringAlong2DFoot As Boolean, doc As Rhino.RhinoDoc)
        foot.Position3DFoot(bringAlong2DFoot, doc)
    End Sub
End Class
