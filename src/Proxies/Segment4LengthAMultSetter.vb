Friend NotInheritable Class Segment4LengthAMultSetter
    ''' <summary>
    ''' Assigns value to the Insert's Segment4LengthAMult, with no range check.
    ''' </summary>
    Friend Shared Sub Invoke(o As Insert, value As Double)
        o.Segment4LengthAMult = value
    End Sub
End Class
