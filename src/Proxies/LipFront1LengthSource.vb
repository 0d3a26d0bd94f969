''' <summary>
''' Returns the Double HCSmCPInner of the Insert, which is kept beside the DHCSmCPInner dimension.
''' </summary>
Friend NotInheritable Class LipFront1LengthSource
    Friend Shared Function GetValue(o As Insert) As Double
        Return o.HCSmCPInner
    End Function
End Class
