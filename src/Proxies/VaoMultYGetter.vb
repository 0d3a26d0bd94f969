''' <summary>
''' Reads VaoMultY from the Insert and returns it unconverted.
''' </summary>
Friend NotInheritable Class VaoMultYGetter
    Friend Shared Function Invoke(o As Insert) As Double
        Return o.VaoMultY
    End Function
End Class
