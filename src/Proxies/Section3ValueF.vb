''' <summary>
''' Returns the A1CSmCPNormal Double of the given Insert.
''' </summary>
Friend NotInheritable Class Section3ValueF
    Friend Shared Function GetValue(o As Insert) As Double
        Return o.A1CSmCPNormal
    End Function
End Class
