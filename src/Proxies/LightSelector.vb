''' <summary>
''' Returns the LayerBottom layer of the given DocumentSettings. GetItem, GetLayer and Select are
''' interchangeable, because each reads that same property with no checks.
''' </summary>
Friend NotInheritable Class LightSelector
    Friend Shared Function GetItem(s As DocumentSettings) As Rhino.DocObjects.Layer
        Return s.LayerBottom
    End Function
    Friend Shared Function GetLayer(s As DocumentSettings) As Rhino.DocObjects.Layer
        Return s.LayerBottom
    End Function
    Friend Shared Function [Select](s As DocumentSettings) As Rhino.DocObjects.Layer
        Return s.LayerBottom
    End Function
End Class
