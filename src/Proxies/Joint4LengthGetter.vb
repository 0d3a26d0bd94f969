Friend NotInheritable Class Joint4LengthGetter
    ''' <summary>
    ''' Returns the Joint4Length value of the given Insert as a Double.
    ''' </summary>
    Friend Shared Function Invoke(o As Insert) As Double
        Return o.Joint4Length
    End Function
End Class
