Friend NotInheritable Class CenterOffsetReader
    Friend Shared Function GetValue(o As Insert) As Double
        Return o.CenterOffset
    End Function
End Class
