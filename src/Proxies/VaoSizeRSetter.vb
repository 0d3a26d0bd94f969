''' <summary>
''' Assigns the given Double to the Insert's VaoSizeR with no range check.
''' </summary>
Friend NotInheritable Class VaoSizeRSetter
    Friend Shared Sub Invoke(o As Insert, value As Double)
        o.VaoSizeR = value
    End Sub
End Class
