Friend NotInheritable Class Section8DepthReader
    ''' <summary>
    ''' Returns the Insert's TCSCenterOffset value as a Double, without any conversion.
    ''' </summary>
    Friend Shared Function GetValue(o As Insert) As Double
        Return o.TCSCenterOffset
    End Function
End Class
