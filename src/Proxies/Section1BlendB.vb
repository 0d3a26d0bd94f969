''' <summary>
''' Returns the HContactCSlAngle Double of the given Insert.
''' </summary>
Friend NotInheritable Class Section1BlendB
    Friend Shared Function GetValue(o As Insert) As Double
        Return o.HContactCSlAngle
    End Function
End Class
