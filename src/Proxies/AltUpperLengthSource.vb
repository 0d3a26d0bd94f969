''' <summary>
''' Returns the Insert's numeric A1CSlHeight, not the DA1CSlHeight dimension object.
''' </summary>
Friend NotInheritable Class AltUpperLengthSource
    Friend Shared Function GetValue(o As Insert) As Double
        Return o.A1CSlHeight
    End Function
End Class
