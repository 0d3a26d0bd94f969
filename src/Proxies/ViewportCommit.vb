''' <summary>
''' Three members that each switch the viewport to parallel projection through
''' ChangeToParallelProjection and return its success flag. The symmetricFrustum argument is passed
''' through and asks for left/right and bottom/top bounds that mirror each other.
''' </summary>
Friend NotInheritable Class ViewportCommit
    Friend Shared Function Commit(viewport As Rhino.Display.RhinoViewport, symmetricFrustum As Boolean) As Boolean
        Return viewport.ChangeToParallelProjection(symmetricFrustum)
    End Function
    Friend Shared Function Apply(viewport As Rhino.Display.RhinoViewport, symmetricFrustum As Boolean) As Boolean
        Return viewport.ChangeToParallelProjection(symmetricFrustum)
    End Function
    Friend Shared Function SetState(viewport As Rhino.Display.RhinoViewport, symmetricFrustum As Boolean) As Boolean
        Return viewport.ChangeToParallelProjection(symmetricFrustum)
    End Function
End Class
