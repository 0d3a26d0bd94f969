Friend NotInheritable Class HeelWidthReader
    Friend Shared Function GetWidth(o As Foot) As Double
        Return o.LongHeelGirth
    End Function
End Class
