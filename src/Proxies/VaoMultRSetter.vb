''' <summary>
''' Assigns the given Double to the Insert's VaoMultR with no range check.
''' </summary>
Friend NotInheritable Class VaoMultRSetter
    Friend Shared Sub Invoke(o As Insert, value As Double)
        o.VaoMultR = value
    End Sub
End Class
