Friend NotInheritable Class Joint4LengthMultSetter
    ''' <summary>
    ''' Writes value into the given Insert's Joint4LengthMult property.
    ''' </summary>
    Friend Shared Sub Invoke(o As Insert, value As Double)
        o.Joint4LengthMult = value
    End Sub
End Class
