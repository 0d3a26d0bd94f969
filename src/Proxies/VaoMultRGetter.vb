''' <summary>
''' Reads VaoMultR from the Insert and returns it unconverted.
''' </summary>
Friend NotInheritable Class VaoMultRGetter
    Friend Shared Function Invoke(o As Insert) As Double
        Return o.VaoMultR
    End Function
End Class
