''' <summary>
''' Reads VaoMultX from the Insert and returns it unconverted.
''' </summary>
Friend NotInheritable Class VaoMultXGetter
    Friend Shared Function Invoke(o As Insert) As Double
        Return o.VaoMultX
    End Function
End Class
