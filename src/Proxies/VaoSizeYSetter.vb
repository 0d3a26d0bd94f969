''' <summary>
''' Assigns the given Double to the Insert's VaoSizeY with no range check.
''' </summary>
Friend NotInheritable Class VaoSizeYSetter
    Friend Shared Sub Invoke(o As Insert, value As Double)
        o.VaoSizeY = value
    End Sub
End Class
