''' <summary>
''' Reads the Insert's HaoMultX value; HaoMultXSetter writes it back.
''' </summary>
Friend NotInheritable Class HaoMultXGetter
    Friend Shared Function Invoke(o As Insert) As Double
        Return o.HaoMultX
    End Function
End Class
