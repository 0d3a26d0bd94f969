Friend NotInheritable Class Joint2LengthMultGetter
    ''' <summary>
    ''' Returns Joint2LengthMult from the given Insert; Joint2LengthMultSetter writes it.
    ''' </summary>
    Friend Shared Function Invoke(o As Insert) As Double
        Return o.Joint2LengthMult
    End Function
End Class
