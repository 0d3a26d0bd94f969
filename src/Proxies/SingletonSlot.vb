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
Friend NotInheritable Class SingletonSlot067
    Friend Shared Function Read(ByVal s As DocumentSettings) As Object
        Return s.ShowSurfacesWhenUpdating
    End Function
    Friend Shared Function GetValue(settings As DocumentSettings) As Object
        Return settings.ShowAngularDimensions
    End Function
End Class
Friend NotInheritable Class SingletonSlot071
    Friend Shared Function Read(ByVal s As DocumentSettings) As Object
        Return s.ShowLinearDimensions
    End Function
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
    Friend Shared Function Read(ByVal s As DocumentSettings) As Object
        Return s.ShowAngularDimensions
    End Function
    Friend Shared Function GetValue(settings As DocumentSettings) As Object
        Return settings.ShowAnnotationDimensions
    End Function
End Class
Friend NotInheritable Class SingletonSlot062
    Friend Shared Function Read(ByVal s As DocumentSettings) As Object
        Return s.ShowRadialDimensions
    End Function
    Friend Shared Function GetValue(settings As DocumentSettings) As Object
        Return settings.ShowControlPointSpacingDimensions
    End Function
End Class
Friend NotInheritable Class SingletonSlot055
    Friend Shared Function Read(ByVal s As DocumentSettings) As Object
        Return s.ShowControlPointSpacingDimensions
    End Function
    Friend Shared Function GetValue(settings As DocumentSettings) As Object
        Return settings.ShowLinearDimensions
    End Function
End Class
Friend NotInheritable Class SingletonSlot191
    Friend Shared Sub Apply(ByVal l As Last, ByVal value As Rhino.Geometry.Brep)
        l.BLTrimmedByOrthoticSubDBrep = value
    End Sub
End Class
Friend NotInheritable Class SingletonSlot194
    Friend Shared Sub Apply(ByVal l As Last, ByVal value As Rhino.Geometry.Brep)
        l.BLIATrimmedByOrthoticSubDBrep = value
    End Sub
End Class
Friend NotInheritable Class SingletonSlot192
    Friend Shared Function Read(ByVal l As Last) As Rhino.Geometry.Brep
        Return l.BLTrimmedByOrthoticSubDBrep
    End Function
End Class
Friend NotInheritable Class SingletonSlot195
    Friend Shared Function Read(ByVal l As Last) As Rhino.Geometry.Brep
        Return l.BLIATrimmedByOrthoticSubDBrep
    End Function
End Class
Friend NotInheritable Class SingletonSlot190
    Friend Shared Function GetCutter(ByVal l As Last) As Rhino.Geometry.Brep
        Return l.ChopToeBox
    End Function
End Class
