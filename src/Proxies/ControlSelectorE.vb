''' <summary>
''' Returns the LayerFootCurves layer stored in the given DocumentSettings.
''' </summary>
Friend NotInheritable Class ControlSelectorE
    Friend Shared Function GetControl(s As DocumentSettings) As Rhino.DocObjects.Layer
        Return s.LayerFootCurves
    End Function
End Class
