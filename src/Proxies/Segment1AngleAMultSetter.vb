Friend NotInheritable Class Segment1AngleAMultSetter
    ''' <summary>
    ''' Assigns value to the Insert's Segment1AngleAMult, with no range check.
    ''' </summary>
    Friend Shared Sub Invoke(o As Insert, value As Double)
        o.Segment1AngleAMult = value
    End Sub
End Class
