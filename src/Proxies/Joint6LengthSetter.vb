Friend NotInheritable Class Joint6LengthSetter
    ''' <summary>
    ''' Writes value into the given Insert's Joint6Length property.
    ''' </summary>
    Friend Shared Sub Invoke(o As Insert, value As Double)
        o.Joint6Length = value
    End Sub
End Class
