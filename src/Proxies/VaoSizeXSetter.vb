''' <summary>
''' Assigns the given Double to the Insert's VaoSizeX with no range check.
''' </summary>
Friend NotInheritable Class VaoSizeXSetter
    Friend Shared Sub Invoke(o As Insert, value As Double)
        o.VaoSizeX = value
    End Sub
End Class
