''' <summary>
''' Returns Segment7AngleBMult, the property Segment7AngleBMultSetter writes.
''' </summary>
Friend NotInheritable Class Segment7AngleBMultGetter
    Friend Shared Function Invoke(o As Insert) As Double
        Return o.Segment7AngleBMult
    End Function
End Class
