''' <summary>
''' Returns the Last's ToeSpring, the same value MeasurementReader6.Invoke gives.
''' </summary>
Friend NotInheritable Class MeasureF
    Friend Shared Function GetValue(o As Last) As Double
        Return o.ToeSpring
    End Function
End Class
