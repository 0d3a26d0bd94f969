''' <summary>
''' Reads VaoSizeR from the Insert and returns it unconverted.
''' </summary>
Friend NotInheritable Class VaoSizeRGetter
    Friend Shared Function Invoke(o As Insert) As Double
        Return o.VaoSizeR
    End Function
End Class
