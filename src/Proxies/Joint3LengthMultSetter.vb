Friend NotInheritable Class Joint3LengthMultSetter
    ''' <summary>
    ''' Writes value into the given Insert's Joint3LengthMult property.
    ''' </summary>
    Friend Shared Sub Invoke(o As Insert, value As Double)
        o.Joint3LengthMult = value
    End Sub
End Class
