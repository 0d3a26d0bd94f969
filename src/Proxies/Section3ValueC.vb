''' <summary>
''' Returns the A1CSlCPInner Double of the given Insert.
''' </summary>
Friend NotInheritable Class Section3ValueC
    Friend Shared Function GetValue(o As Insert) As Double
        Return o.A1CSlCPInner
    End Function
End Class
