Friend NotInheritable Class Joint3LengthGetter
    ''' <summary>
    ''' Returns the Joint3Length value of the given Insert as a Double.
    ''' </summary>
    Friend Shared Function Invoke(o As Insert) As Double
        Return o.Joint3Length
    End Function
End Class
