Friend NotInheritable Class Joint4LengthMultGetter
    ''' <summary>
    ''' Returns Joint4LengthMult from the given Insert; Joint4LengthMultSetter writes it.
    ''' </summary>
    Friend Shared Function Invoke(o As Insert) As Double
        Return o.Joint4LengthMult
    End Function
End Class
