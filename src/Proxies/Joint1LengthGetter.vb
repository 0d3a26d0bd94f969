Friend NotInheritable Class Joint1LengthGetter
    ''' <summary>
    ''' Returns the Joint1Length value of the given Insert as a Double.
    ''' </summary>
    Friend Shared Function Invoke(o As Insert) As Double
        Return o.Joint1Length
    End Function
End Class
