''' <summary>
''' Returns the HContactCSlCPInner Double of the given Insert.
''' </summary>
Friend NotInheritable Class Section1ValueC
    Friend Shared Function GetValue(o As Insert) As Double
        Return o.HContactCSlCPInner
    End Function
End Class
