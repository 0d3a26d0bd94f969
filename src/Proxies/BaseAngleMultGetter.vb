''' <summary>
''' Returns the BaseAngleMult of an Insert, the value that BaseAngleMultSetter writes.
''' </summary>
Friend NotInheritable Class BaseAngleMultGetter
    Friend Shared Function Invoke(o As Insert) As Double
        Return o.BaseAngleMult
    End Function
End Class
