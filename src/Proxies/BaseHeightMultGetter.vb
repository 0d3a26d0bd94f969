''' <summary>
''' Returns the BaseHeightMult of an Insert, the value that BaseHeightMultSetter writes.
''' </summary>
Friend NotInheritable Class BaseHeightMultGetter
    Friend Shared Function Invoke(o As Insert) As Double
        Return o.BaseHeightMult
    End Function
End Class
