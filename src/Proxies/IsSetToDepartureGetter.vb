Friend NotInheritable Class IsSetToDepartureGetter
    ''' <summary>
    ''' Returns the given Insert's IsSetToDeparture flag as a Boolean.
    ''' </summary>
    Friend Shared Function Invoke(o As Insert) As Boolean
        Return o.IsSetToDeparture
    End Function
End Class
