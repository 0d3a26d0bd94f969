Friend NotInheritable Class Joint4LengthSetter
    ''' <summary>
    ''' Writes value into the given Insert's Joint4Length property.
    ''' </summary>
    Friend Shared Sub Invoke(o As Insert, value As Double)
        o.Joint4Length = value
    End Sub
End Class
