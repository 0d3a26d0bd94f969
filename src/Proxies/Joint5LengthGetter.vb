Friend NotInheritable Class Joint5LengthGetter
    ''' <summary>
    ''' Returns the Joint5Length value of the given Insert as a Double.
    ''' </summary>
    Friend Shared Function Invoke(o As Insert) As Double
        Return o.Joint5Length
    End Function
End Class
