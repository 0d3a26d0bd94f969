Friend NotInheritable Class Section6BlendB
    ''' <summary>
    ''' Returns the Insert's MlCSlAngle value as a Double, without any conversion.
    ''' </summary>
    Friend Shared Function GetValue(o As Insert) As Double
        Return o.MlCSlAngle
    End Function
End Class
