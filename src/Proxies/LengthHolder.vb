''' <summary>
''' Returns the Last's CLTWSquareToeLateralRadMult value, unchanged.
''' </summary>
Friend NotInheritable Class LengthHolder
    Friend Shared Function GetLength(o As Last) As Double
        Return o.CLTWSquareToeLateralRadMult
    End Function
End Class
