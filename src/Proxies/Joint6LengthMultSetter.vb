Friend NotInheritable Class Joint6LengthMultSetter
    ''' <summary>
    ''' Writes value into the given Insert's Joint6LengthMult property.
    ''' </summary>
    Friend Shared Sub Invoke(o As Insert, value As Double)
        o.Joint6LengthMult = value
    End Sub
End Class
