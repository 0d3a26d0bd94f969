''' <summary>
''' Reads the Insert's HaoMultY value; HaoMultYSetter writes it back.
''' </summary>
Friend NotInheritable Class HaoMultYGetter
    Friend Shared Function Invoke(o As Insert) As Double
        Return o.HaoMultY
    End Function
End Class
