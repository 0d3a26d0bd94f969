Friend NotInheritable Class Joint3LengthSetter
    ''' <summary>
    ''' Writes value into the given Insert's Joint3Length property.
    ''' </summary>
    Friend Shared Sub Invoke(o As Insert, value As Double)
        o.Joint3Length = value
    End Sub
End Class
