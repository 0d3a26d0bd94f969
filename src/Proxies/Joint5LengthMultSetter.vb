Friend NotInheritable Class Joint5LengthMultSetter
    ''' <summary>
    ''' Writes value into the given Insert's Joint5LengthMult property.
    ''' </summary>
    Friend Shared Sub Invoke(o As Insert, value As Double)
        o.Joint5LengthMult = value
    End Sub
End Class
