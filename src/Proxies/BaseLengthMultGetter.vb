''' <summary>
''' Returns the BaseLengthMult of an Insert, the value that BaseLengthMultSetter writes.
''' </summary>
Friend NotInheritable Class BaseLengthMultGetter
    Friend Shared Function Invoke(o As Insert) As Double
        Return o.BaseLengthMult
    End Function
End Class
