Friend NotInheritable Class SingletonSlot020
    Friend Shared Function ahta(objects As Rhino.DocObjects.Tables.ObjectTable, surface As Rhino.Geometry.Surface, attributes As Rhino.DocObjects.ObjectAttributes) As Guid
        Return objects.AddSurface(surface, attributes)
    End Function
End Class
Friend NotInheritable Class SingletonSlot057
    Friend Shared Function Convert(value As Double) As Double
        Return Math.Round(value)
    End Function
    Friend Shared Function GetValue(value As Double) As Double
        Return Math.Round(value)
    End Function
    Friend Shared Function Invoke(value As Double) As Double
        Return Math.Round(value)
    End Function
    Friend Shared Function ToText(value As Double) As Double
        Return Math.Round(value)
    End Function
    Friend Shared Function ToValue(value As Double) As Double
        Return Math.Round(value)
    End Function
End Class
Friend NotInheritable Class SingletonSlot069
    Friend Shared Function Combine(value As Double, digits As Integer) As Double
        Return Math.Round(value, digits)
    End Function
    Friend Shared Function Convert(value As Double, digits As Integer) As Double
        Return Math.Round(value, digits)
    End Function
    Friend Shared Function GetValue(value As Double, digits As Integer) As Double
        Return Math.Round(value, digits)
    End Function
    Friend Shared Function Invoke(value As Double, digits As Integer) As Double
        Return Math.Round(value, digits)
    End Function
    Friend Shared Function ToValue(value As Double, digits As Integer) As Double
        Return Math.Round(value, digits)
    End Function
End Class
Friend NotInheritable Class SingletonSlot055
    Friend Shared Function GetValue(settings As DocumentSettings) As Object
        Return settings.ShowLinearDimensions
    End Function
End Class
Friend NotInheritable Class SingletonSlot062
    Friend Shared Function GetValue(settings As DocumentSettings) As Object
        Return settings.ShowControlPointSpacingDimensions
    End Function
End Class
Friend NotInheritable Class SingletonSlot067
    Friend Shared Function GetValue(settings As DocumentSettings) As Object
        Return settings.ShowAngularDimensions
    End Function
End Class
Friend NotInheritable Class SingletonSlot071
    Friend Shared Function GetValue(settings As DocumentSettings) As Object
        Return settings.ShowRadialDimensions
    End Function
End Class
Friend NotInheritable Class SingletonSlot213
    Friend Shared Sub Apply(settings As DocumentSettings, plane As Rhino.Geometry.Plane)
        settings.PlaneBeingEdited = plane
    End Sub
    Friend Shared Sub SetValue(settings As DocumentSettings, plane As Rhino.Geometry.Plane)
        settings.PlaneBeingEdited = plane
    End Sub
End Class
Friend NotInheritable Class SingletonSlot072
    Friend Shared Function GetValue(settings As DocumentSettings) As Object
        Return settings.ShowAnnotationDimensions
    End Function
End Class
