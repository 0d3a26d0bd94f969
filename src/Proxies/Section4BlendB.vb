''' <summary>
''' Returns the A2CSlAngle Double of the given Insert.
''' </summary>
Friend NotInheritable Class Section4BlendB
    Friend Shared Function GetValue(o As Insert) As Double
        Return o.A2CSlAngle
    End Function
End Class
