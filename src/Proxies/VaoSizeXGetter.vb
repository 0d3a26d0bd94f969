''' <summary>
''' Reads VaoSizeX from the Insert and returns it unconverted.
''' </summary>
Friend NotInheritable Class VaoSizeXGetter
    Friend Shared Function Invoke(o As Insert) As Double
        Return o.VaoSizeX
    End Function
End Class
