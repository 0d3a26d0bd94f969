''' <summary>
''' Returns the LayerBottom layer stored in the given DocumentSettings.
''' </summary>
Friend NotInheritable Class ControlSelectorA
    Friend Shared Function GetControl(s As DocumentSettings) As Rhino.DocObjects.Layer
        Return s.LayerBottom
    End Function
End Class
