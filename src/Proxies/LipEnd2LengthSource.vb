''' <summary>
''' Returns the Double HCSlCPOuter of the Insert, which is kept beside the DHCSlCPOuter dimension.
''' </summary>
Friend NotInheritable Class LipEnd2LengthSource
    Friend Shared Function GetValue(o As Insert) As Double
        Return o.HCSlCPOuter
    End Function
End Class
