Friend NotInheritable Class Segment1LengthAMultSetter
    ''' <summary>
    ''' Assigns value to the Insert's Segment1LengthAMult, with no range check.
    ''' </summary>
    Friend Shared Sub Invoke(o As Insert, value As Double)
        o.Segment1LengthAMult = value
    End Sub
End Class
