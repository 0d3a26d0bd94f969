''' <summary>
''' Reads the Insert's HaoSizeR value; HaoSizeRSetter writes it back.
''' </summary>
Friend NotInheritable Class HaoSizeRGetter
    Friend Shared Function Invoke(o As Insert) As Double
        Return o.HaoSizeR
    End Function
End Class
