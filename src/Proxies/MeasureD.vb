''' <summary>
''' Returns the Last's InstepGirth, the same property MeasurementReader4.Invoke reads.
''' </summary>
Friend NotInheritable Class MeasureD
    Friend Shared Function GetValue(o As Last) As Double
        Return o.InstepGirth
    End Function
End Class
