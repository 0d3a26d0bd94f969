''' <summary>
''' Reads VaoSizeZ from the Insert and returns it unconverted.
''' </summary>
Friend NotInheritable Class VaoSizeZGetter
    Friend Shared Function Invoke(o As Insert) As Double
        Return o.VaoSizeZ
    End Function
End Class
