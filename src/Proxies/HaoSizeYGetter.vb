''' <summary>
''' Reads the Insert's HaoSizeY value; HaoSizeYSetter writes it back.
''' </summary>
Friend NotInheritable Class HaoSizeYGetter
    Friend Shared Function Invoke(o As Insert) As Double
        Return o.HaoSizeY
    End Function
End Class
