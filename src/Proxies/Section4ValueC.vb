''' <summary>
''' Returns the A2CSlCPInner Double of the given Insert.
''' </summary>
Friend NotInheritable Class Section4ValueC
    Friend Shared Function GetValue(o As Insert) As Double
        Return o.A2CSlCPInner
    End Function
End Class
