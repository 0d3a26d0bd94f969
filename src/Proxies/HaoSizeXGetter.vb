''' <summary>
''' Reads the Insert's HaoSizeX value; HaoSizeXSetter writes it back.
''' </summary>
Friend NotInheritable Class HaoSizeXGetter
    Friend Shared Function Invoke(o As Insert) As Double
        Return o.HaoSizeX
    End Function
End Class
