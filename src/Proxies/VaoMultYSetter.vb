''' <summary>
''' Assigns the given Double to the Insert's VaoMultY with no range check.
''' </summary>
Friend NotInheritable Class VaoMultYSetter
    Friend Shared Sub Invoke(o As Insert, value As Double)
        o.VaoMultY = value
    End Sub
End Class
