''' <summary>
''' Returns the LayerHeelDimensionLines layer stored in the given DocumentSettings.
''' </summary>
Friend NotInheritable Class ControlSelectorD
    Friend Shared Function GetControl(s As DocumentSettings) As Rhino.DocObjects.Layer
        Return s.LayerHeelDimensionLines
    End Function
End Class
