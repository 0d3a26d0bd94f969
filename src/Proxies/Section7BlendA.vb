Friend NotInheritable Class Section7BlendA
    ''' <summary>
    ''' Returns the Insert's MmCSmAngle value as a Double, without any conversion.
    ''' </summary>
    Friend Shared Function GetValue(o As Insert) As Double
        Return o.MmCSmAngle
    End Function
End Class
