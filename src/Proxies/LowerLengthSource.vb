''' <summary>
''' Returns the Double HCSmHeight of the Insert, which is kept beside the DHCSmHeight dimension.
''' </summary>
Friend NotInheritable Class LowerLengthSource
    Friend Shared Function GetValue(o As Insert) As Double
        Return o.HCSmHeight
    End Function
End Class
