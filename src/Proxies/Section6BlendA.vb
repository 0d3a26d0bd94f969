Friend NotInheritable Class Section6BlendA
    ''' <summary>
    ''' Returns the Insert's MlCSmAngle value as a Double, without any conversion.
    ''' </summary>
    Friend Shared Function GetValue(o As Insert) As Double
        Return o.MlCSmAngle
    End Function
End Class
