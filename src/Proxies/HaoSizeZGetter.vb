''' <summary>
''' Reads the Insert's HaoSizeZ value; HaoSizeZSetter writes it back.
''' </summary>
Friend NotInheritable Class HaoSizeZGetter
    Friend Shared Function Invoke(o As Insert) As Double
        Return o.HaoSizeZ
    End Function
End Class
