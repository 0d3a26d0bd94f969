''' <summary>
''' Returns the HCSmCPInner Double of the given Insert.
''' </summary>
Friend NotInheritable Class Section2ValueA
    Friend Shared Function GetValue(o As Insert) As Double
        Return o.HCSmCPInner
    End Function
End Class
