Friend NotInheritable Class LapMultYGetter
    Friend Shared Function Invoke(o As Insert) As Double
        Return o.LapMultY
    End Function
End Class
