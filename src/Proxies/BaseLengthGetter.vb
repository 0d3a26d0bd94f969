''' <summary>
''' Returns the BaseLength of an Insert, the value that BaseLengthSetter writes.
''' </summary>
Friend NotInheritable Class BaseLengthGetter
    Friend Shared Function Invoke(o As Insert) As Double
        Return o.BaseLength
    End Function
End Class
