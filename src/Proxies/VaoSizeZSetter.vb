''' <summary>
''' Assigns the given Double to the Insert's VaoSizeZ with no range check.
''' </summary>
Friend NotInheritable Class VaoSizeZSetter
    Friend Shared Sub Invoke(o As Insert, value As Double)
        o.VaoSizeZ = value
    End Sub
End Class
