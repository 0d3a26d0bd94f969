''' <summary>
''' Returns the A2CSmCPInner Double of the given Insert.
''' </summary>
Friend NotInheritable Class Section4ValueA
    Friend Shared Function GetValue(o As Insert) As Double
        Return o.A2CSmCPInner
    End Function
End Class
