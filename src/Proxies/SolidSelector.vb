''' <summary>
''' Every one of its six shared functions returns the same LayerLast layer from the given
''' DocumentSettings, so whichever name a caller uses it receives that one layer object; none of
''' them filters objects or takes any other input.
''' </summary>
Friend NotInheritable Class SolidSelector
    Friend Shared Function GetItem(s As DocumentSettings) As Rhino.DocObjects.Layer
        Return s.LayerLast
    End Function
    Friend Shared Function GetLayer(s As DocumentSettings) As Rhino.DocObjects.Layer
        Return s.LayerLast
    End Function
    Friend Shared Function [Select](s As DocumentSettings) As Rhino.DocObjects.Layer
        Return s.LayerLast
    End Function
    Friend Shared Function SelectSolids(s As DocumentSettings) As Rhino.DocObjects.Layer
        Return s.LayerLast
    End Function
    Friend Shared Function GetControl(s As DocumentSettings) As Rhino.DocObjects.Layer
        Return s.LayerLast
    End Function
    Friend Shared Function GetObjects(s As DocumentSettings) As Rhino.DocObjects.Layer
        Return s.LayerLast
    End Function
End Class
