''' <summary>
''' Shared read of Segment6AngleBMult, paired with Segment6AngleBMultSetter.
''' </summary>
Friend NotInheritable Class Segment6AngleBMultGetter
    Friend Shared Function Invoke(o As Insert) As Double
        Return o.Segment6AngleBMult
    End Function
End Class
