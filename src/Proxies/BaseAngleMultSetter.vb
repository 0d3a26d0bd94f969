''' <summary>
''' Writes the BaseAngleMult of an Insert, which BaseAngleMultGetter reads back.
''' </summary>
Friend NotInheritable Class BaseAngleMultSetter
    Friend Shared Sub Invoke(o As Insert, value As Double)
        o.BaseAngleMult = value
    End Sub
End Class
