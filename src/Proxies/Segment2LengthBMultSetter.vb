Friend NotInheritable Class Segment2LengthBMultSetter
    ''' <summary>
    ''' Assigns value to the Insert's Segment2LengthBMult, with no range check.
    ''' </summary>
    Friend Shared Sub Invoke(o As Insert, value As Double)
        o.Segment2LengthBMult = value
    End Sub
End Class
