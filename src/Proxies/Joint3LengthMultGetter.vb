Friend NotInheritable Class Joint3LengthMultGetter
    ''' <summary>
    ''' Returns Joint3LengthMult from the given Insert; Joint3LengthMultSetter writes it.
    ''' </summary>
    Friend Shared Function Invoke(o As Insert) As Double
        Return o.Joint3LengthMult
    End Function
End Class
