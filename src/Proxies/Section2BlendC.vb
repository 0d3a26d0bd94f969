''' <summary>
''' Returns the HCSmHeight Double of the given Insert.
''' </summary>
Friend NotInheritable Class Section2BlendC
    Friend Shared Function GetValue(o As Insert) As Double
        Return o.HCSmHeight
    End Function
End Class
