Friend NotInheritable Class Section6BlendC
    ''' <summary>
    ''' Returns the Insert's MlCSmHeight value as a Double, without any conversion.
    ''' </summary>
    Friend Shared Function GetValue(o As Insert) As Double
        Return o.MlCSmHeight
    End Function
End Class
