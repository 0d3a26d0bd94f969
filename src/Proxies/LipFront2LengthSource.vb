''' <summary>
''' Returns the Double HCSlCPInner of the Insert, which is kept beside the DHCSlCPInner dimension.
''' </summary>
Friend NotInheritable Class LipFront2LengthSource
    Friend Shared Function GetValue(o As Insert) As Double
        Return o.HCSlCPInner
    End Function
End Class
