''' <summary>
''' Reads VaoSizeY from the Insert and returns it unconverted.
''' </summary>
Friend NotInheritable Class VaoSizeYGetter
    Friend Shared Function Invoke(o As Insert) As Double
        Return o.VaoSizeY
    End Function
End Class
