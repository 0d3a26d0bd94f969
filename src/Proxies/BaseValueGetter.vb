''' <summary>
''' Returns the CLTClaCPa value of a Last as a Double, without changing the Last.
''' </summary>
Friend NotInheritable Class BaseValueGetter
    Friend Shared Function Invoke(o As Last) As Double
        Return o.CLTClaCPa
    End Function
End Class
