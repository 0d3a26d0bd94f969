''' <summary>
''' Assigns the given Double to the Insert's VaoMultZ with no range check.
''' </summary>
Friend NotInheritable Class VaoMultZSetter
    Friend Shared Sub Invoke(o As Insert, value As Double)
        o.VaoMultZ = value
    End Sub
End Class
