Friend NotInheritable Class Joint6LengthMultGetter
    ''' <summary>
    ''' Returns Joint6LengthMult from the given Insert; Joint6LengthMultSetter writes it.
    ''' </summary>
    Friend Shared Function Invoke(o As Insert) As Double
        Return o.Joint6LengthMult
    End Function
End Class
