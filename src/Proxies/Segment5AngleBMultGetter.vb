''' <summary>
''' Shared read of Segment5AngleBMult; Segment5AngleBMultSetter assigns the same property.
''' </summary>
Friend NotInheritable Class Segment5AngleBMultGetter
    Friend Shared Function Invoke(o As Insert) As Double
        Return o.Segment5AngleBMult
    End Function
End Class
