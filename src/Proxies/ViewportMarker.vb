''' <summary>
''' Switches the viewport to perspective projection with the given lens length and returns whether
''' the switch succeeded.
''' </summary>
Friend NotInheritable Class ViewportMarker
    Friend Shared Function Mark(viewport As Rhino.Display.RhinoViewport, symmetricFrustum As Boolean, lensLength As Double) As Boolean
        Return viewport.ChangeToPerspectiveProjection(symmetricFrustum, lensLength)
    End Function
End Class
