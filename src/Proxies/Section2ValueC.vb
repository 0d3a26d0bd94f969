''' <summary>
''' Returns the HCSlCPInner Double of the given Insert.
''' </summary>
Friend NotInheritable Class Section2ValueC
    Friend Shared Function GetValue(o As Insert) As Double
        Return o.HCSlCPInner
    End Function
End Class
