''' <summary>
''' Returns the HContactCSmCPInner Double of the given Insert.
''' </summary>
Friend NotInheritable Class Section1ValueA
    Friend Shared Function GetValue(o As Insert) As Double
        Return o.HContactCSmCPInner
    End Function
End Class
