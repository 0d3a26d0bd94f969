Friend NotInheritable Class Section7BlendB
    ''' <summary>
    ''' Returns the Insert's MmCSlAngle value as a Double, without any conversion.
    ''' </summary>
    Friend Shared Function GetValue(o As Insert) As Double
        Return o.MmCSlAngle
    End Function
End Class
