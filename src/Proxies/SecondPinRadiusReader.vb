''' <summary>
''' Returns the Last's StationaryScrewHoleRadius value through the method wts.
''' </summary>
Friend NotInheritable Class SecondPinRadiusReader
    Friend Shared Function wts(o As Last) As Double
        Return o.StationaryScrewHoleRadius
    End Function
End Class
