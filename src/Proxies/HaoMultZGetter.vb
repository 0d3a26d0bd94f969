''' <summary>
''' Reads the Insert's HaoMultZ value; HaoMultZSetter writes it back.
''' </summary>
Friend NotInheritable Class HaoMultZGetter
    Friend Shared Function Invoke(o As Insert) As Double
        Return o.HaoMultZ
    End Function
End Class
