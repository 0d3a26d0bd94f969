''' <summary>
''' Reads the Insert's HaoMultR value; HaoMultRSetter writes it back.
''' </summary>
Friend NotInheritable Class HaoMultRGetter
    Friend Shared Function Invoke(o As Insert) As Double
        Return o.HaoMultR
    End Function
End Class
