''' <summary>
''' Returns the A2CSmAngle Double of the given Insert.
''' </summary>
Friend NotInheritable Class Section4BlendA
    Friend Shared Function GetValue(o As Insert) As Double
        Return o.A2CSmAngle
    End Function
End Class
