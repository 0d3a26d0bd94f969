Friend NotInheritable Class Segment4AngleAMultSetter
    ''' <summary>
    ''' Assigns value to the Insert's Segment4AngleAMult, with no range check.
    ''' </summary>
    Friend Shared Sub Invoke(o As Insert, value As Double)
        o.Segment4AngleAMult = value
    End Sub
End Class
