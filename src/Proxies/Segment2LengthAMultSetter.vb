Friend NotInheritable Class Segment2LengthAMultSetter
    ''' <summary>
    ''' Assigns value to the Insert's Segment2LengthAMult, with no range check.
    ''' </summary>
    Friend Shared Sub Invoke(o As Insert, value As Double)
        o.Segment2LengthAMult = value
    End Sub
End Class
