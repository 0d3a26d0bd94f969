''' <summary>
''' Returns Segment8AngleBMult, the property Segment8AngleBMultSetter writes.
''' </summary>
Friend NotInheritable Class Segment8AngleBMultGetter
    Friend Shared Function Invoke(o As Insert) As Double
        Return o.Segment8AngleBMult
    End Function
End Class
