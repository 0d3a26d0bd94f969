Friend NotInheritable Class Joint2LengthMultSetter
    ''' <summary>
    ''' Writes value into the given Insert's Joint2LengthMult property.
    ''' </summary>
    Friend Shared Sub Invoke(o As Insert, value As Double)
        o.Joint2LengthMult = value
    End Sub
End Class
