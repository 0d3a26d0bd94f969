''' <summary>
''' Returns the BaseHeight of an Insert, the value that BaseHeightSetter writes.
''' </summary>
Friend NotInheritable Class BaseHeightGetter
    Friend Shared Function Invoke(o As Insert) As Double
        Return o.BaseHeight
    End Function
End Class
