''' <summary>
''' Returns the Double HCSmCPOuter of the Insert, which is kept beside the DHCSmCPOuter dimension.
''' </summary>
Friend NotInheritable Class LipEnd1LengthSource
    Friend Shared Function GetValue(o As Insert) As Double
        Return o.HCSmCPOuter
    End Function
End Class
