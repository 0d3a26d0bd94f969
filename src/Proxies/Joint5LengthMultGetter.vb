Friend NotInheritable Class Joint5LengthMultGetter
    ''' <summary>
    ''' Returns Joint5LengthMult from the given Insert; Joint5LengthMultSetter writes it.
    ''' </summary>
    Friend Shared Function Invoke(o As Insert) As Double
        Return o.Joint5LengthMult
    End Function
End Class
