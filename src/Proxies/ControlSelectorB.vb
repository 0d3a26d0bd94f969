''' <summary>
''' Returns the LayerHeelSurfaces layer stored in the given DocumentSettings.
''' </summary>
Friend NotInheritable Class ControlSelectorB
    Friend Shared Function GetControl(s As DocumentSettings) As Rhino.DocObjects.Layer
        Return s.LayerHeelSurfaces
    End Function
End Class
