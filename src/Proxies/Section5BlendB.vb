''' <summary>
''' Returns the A3CSlAngle Double of the given Insert.
''' </summary>
Friend NotInheritable Class Section5BlendB
    Friend Shared Function GetValue(o As Insert) As Double
        Return o.A3CSlAngle
    End Function
End Class
