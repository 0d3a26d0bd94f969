''' <summary>
''' Reads Segment6AngleB; Segment6AngleBSetter writes the same property.
''' </summary>
Friend NotInheritable Class Segment6AngleBGetter
    Friend Shared Function Invoke(o As Insert) As Double
        Return o.Segment6AngleB
    End Function
End Class
