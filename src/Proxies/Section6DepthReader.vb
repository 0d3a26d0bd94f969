Friend NotInheritable Class Section6DepthReader
    ''' <summary>
    ''' Returns the Insert's MlCSCenterOffset value as a Double, without any conversion.
    ''' </summary>
    Friend Shared Function GetValue(o As Insert) As Double
        Return o.MlCSCenterOffset
    End Function
End Class
