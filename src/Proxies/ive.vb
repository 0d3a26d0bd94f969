''' <summary>
''' Returns the Last's HeelSeatLengthMult Double directly from the property.
''' </summary>
Friend NotInheritable Class ive
    Friend Shared Function ammi(o As Last) As Double
        Return o.HeelSeatLengthMult
    End Function
End Class
