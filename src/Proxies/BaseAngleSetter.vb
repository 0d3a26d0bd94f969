''' <summary>
''' Writes the BaseAngle of an Insert, which BaseAngleGetter reads back.
''' </summary>
Friend NotInheritable Class BaseAngleSetter
    Friend Shared Sub Invoke(o As Insert, value As Double)
        o.BaseAngle = value
    End Sub
End Class
