Friend NotInheritable Class Joint1LengthMultGetter
    ''' <summary>
    ''' Returns Joint1LengthMult from the given Insert; Joint1LengthMultSetter writes it.
    ''' </summary>
    Friend Shared Function Invoke(o As Insert) As Double
        Return o.Joint1LengthMult
    End Function
End Class
