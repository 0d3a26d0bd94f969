Friend NotInheritable Class Joint2LengthSetter
    ''' <summary>
    ''' Writes value into the given Insert's Joint2Length property.
    ''' </summary>
    Friend Shared Sub Invoke(o As Insert, value As Double)
        o.Joint2Length = value
    End Sub
End Class
