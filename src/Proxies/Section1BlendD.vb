''' <summary>
''' Returns the HContactCSlHeight Double of the given Insert.
''' </summary>
Friend NotInheritable Class Section1BlendD
    Friend Shared Function GetValue(o As Insert) As Double
        Return o.HContactCSlHeight
    End Function
End Class
