Friend NotInheritable Class LapMultXGetter
    Friend Shared Function Invoke(o As Insert) As Double
        Return o.LapMultX
    End Function
End Class
