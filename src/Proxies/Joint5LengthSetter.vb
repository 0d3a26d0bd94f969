Friend NotInheritable Class Joint5LengthSetter
    ''' <summary>
    ''' Writes value into the given Insert's Joint5Length property.
    ''' </summary>
    Friend Shared Sub Invoke(o As Insert, value As Double)
        o.Joint5Length = value
    End Sub
End Class
