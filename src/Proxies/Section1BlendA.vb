''' <summary>
''' Returns the HContactCSmAngle Double of the given Insert.
''' </summary>
Friend NotInheritable Class Section1BlendA
    Friend Shared Function GetValue(o As Insert) As Double
        Return o.HContactCSmAngle
    End Function
End Class
