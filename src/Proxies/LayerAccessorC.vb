''' <summary>
''' Returns LayerBottom from the settings, the same layer LayerAccessorD returns.
''' </summary>
Friend NotInheritable Class LayerAccessorC
    Friend Shared Function GetLayer(s As DocumentSettings) As Rhino.DocObjects.Layer
        Return s.LayerBottom
    End Function
End Class
