''' <summary>
''' Returns the last's ATmMult value unchanged, in the same way as its A to H siblings.
''' </summary>
Friend NotInheritable Class UpperLengthSourceD
    Friend Shared Function GetValue(o As Last) As Double
        Return o.ATmMult
    End Function
End Class
