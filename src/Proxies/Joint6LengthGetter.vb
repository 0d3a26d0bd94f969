Friend NotInheritable Class Joint6LengthGetter
    ''' <summary>
    ''' Returns the Joint6Length value of the given Insert as a Double.
    ''' </summary>
    Friend Shared Function Invoke(o As Insert) As Double
        Return o.Joint6Length
    End Function
End Class
