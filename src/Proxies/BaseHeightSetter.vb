''' <summary>
''' Writes the BaseHeight of an Insert, which BaseHeightGetter reads back.
''' </summary>
Friend NotInheritable Class BaseHeightSetter
    Friend Shared Sub Invoke(o As Insert, value As Double)
        o.BaseHeight = value
    End Sub
End Class
