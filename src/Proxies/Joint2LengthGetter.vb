Friend NotInheritable Class Joint2LengthGetter
    ''' <summary>
    ''' Returns the Joint2Length value of the given Insert as a Double.
    ''' </summary>
    Friend Shared Function Invoke(o As Insert) As Double
        Return o.Joint2Length
    End Function
End Class
