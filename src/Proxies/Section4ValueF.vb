''' <summary>
''' Returns the A2CSmCPNormal Double of the given Insert.
''' </summary>
Friend NotInheritable Class Section4ValueF
    Friend Shared Function GetValue(o As Insert) As Double
        Return o.A2CSmCPNormal
    End Function
End Class
