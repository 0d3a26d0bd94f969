''' <summary>
''' Returns the HContactCSmHeight Double of the given Insert.
''' </summary>
Friend NotInheritable Class Section1BlendC
    Friend Shared Function GetValue(o As Insert) As Double
        Return o.HContactCSmHeight
    End Function
End Class
