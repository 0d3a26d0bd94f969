Friend NotInheritable Class ProfileSource
    Friend Shared Function GetValue(o As Insert) As Double
        Return o.HProfileCSHeight
    End Function
End Class
