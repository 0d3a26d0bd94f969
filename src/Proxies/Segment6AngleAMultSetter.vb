''' <summary>
''' Assigns Segment6AngleAMult, which Segment6AngleAMultGetter reads back.
''' </summary>
Friend NotInheritable Class Segment6AngleAMultSetter
    Friend Shared Sub Invoke(o As Insert, value As Double)
        o.Segment6AngleAMult = value
    End Sub
End Class
