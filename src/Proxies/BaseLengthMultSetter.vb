''' <summary>
''' Writes the BaseLengthMult of an Insert, which BaseLengthMultGetter reads back.
''' </summary>
Friend NotInheritable Class BaseLengthMultSetter
    Friend Shared Sub Invoke(o As Insert, value As Double)
        o.BaseLengthMult = value
    End Sub
End Class
