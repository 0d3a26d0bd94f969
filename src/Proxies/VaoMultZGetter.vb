''' <summary>
''' Reads VaoMultZ from the Insert and returns it unconverted.
''' </summary>
Friend NotInheritable Class VaoMultZGetter
    Friend Shared Function Invoke(o As Insert) As Double
        Return o.VaoMultZ
    End Function
End Class
