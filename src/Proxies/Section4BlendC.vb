''' <summary>
''' Returns the A2CSmHeight Double of the given Insert.
''' </summary>
Friend NotInheritable Class Section4BlendC
    Friend Shared Function GetValue(o As Insert) As Double
        Return o.A2CSmHeight
    End Function
End Class
