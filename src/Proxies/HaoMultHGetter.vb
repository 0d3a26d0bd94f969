''' <summary>
''' Reads the Insert's HaoMultH value; HaoMultHSetter writes it back.
''' </summary>
Friend NotInheritable Class HaoMultHGetter
    Friend Shared Function Invoke(o As Insert) As Double
        Return o.HaoMultH
    End Function
End Class
