''' <summary>
''' Mark returns the result of the Last's CalculateLinearMeasurementsFromMults, typed as Object.
''' </summary>
Friend NotInheritable Class EntityMarker
    Friend Shared Function Mark(o As Last) As Object
        Return o.CalculateLinearMeasurementsFromMults()
    End Function
End Class
