''' <summary>
''' Returns the BaseAngle of an Insert, the value that BaseAngleSetter writes.
''' </summary>
Friend NotInheritable Class BaseAngleGetter
    Friend Shared Function Invoke(o As Insert) As Double
        Return o.BaseAngle
    End Function
End Class
