Friend NotInheritable Class Section6BlendD
    ''' <summary>
    ''' Returns the Insert's MlCSlHeight value as a Double, without any conversion.
    ''' </summary>
    Friend Shared Function GetValue(o As Insert) As Double
        Return o.MlCSlHeight
    End Function
End Class
