''' <summary>
''' Returns a new FootMeasurementForm on each call, and no instance is cached or reused.
''' </summary>
Friend NotInheritable Class MeasurementFormFactory
    Friend Shared Function Create() As FootMeasurementForm
        Return New FootMeasurementForm()
    End Function
End Class
