''' <summary>
''' Returns the LayerHeelDimensions layer stored in the given DocumentSettings.
''' </summary>
Friend NotInheritable Class ControlSelectorC
    Friend Shared Function GetControl(s As DocumentSettings) As Rhino.DocObjects.Layer
        Return s.LayerHeelDimensions
    End Function
End Class
