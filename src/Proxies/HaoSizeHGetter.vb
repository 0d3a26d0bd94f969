''' <summary>
''' Reads the Insert's HaoSizeH value; HaoSizeHSetter writes it back.
''' </summary>
Friend NotInheritable Class HaoSizeHGetter
    Friend Shared Function Invoke(o As Insert) As Double
        Return o.HaoSizeH
    End Function
End Class
