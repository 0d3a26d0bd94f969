''' <summary>
''' Assigns the given Double to the Insert's VaoMultX with no range check.
''' </summary>
Friend NotInheritable Class VaoMultXSetter
    Friend Shared Sub Invoke(o As Insert, value As Double)
        o.VaoMultX = value
    End Sub
End Class
