Friend NotInheritable Class Joint1LengthMultSetter
    ''' <summary>
    ''' Writes value into the given Insert's Joint1LengthMult property.
    ''' </summary>
    Friend Shared Sub Invoke(o As Insert, value As Double)
        o.Joint1LengthMult = value
    End Sub
End Class
