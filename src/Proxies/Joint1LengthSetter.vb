Friend NotInheritable Class Joint1LengthSetter
    ''' <summary>
    ''' Writes value into the given Insert's Joint1Length property.
    ''' </summary>
    Friend Shared Sub Invoke(o As Insert, value As Double)
        o.Joint1Length = value
    End Sub
End Class
