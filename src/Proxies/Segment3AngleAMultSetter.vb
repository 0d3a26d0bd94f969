Friend NotInheritable Class Segment3AngleAMultSetter
    ''' <summary>
    ''' Assigns value to the Insert's Segment3AngleAMult, with no range check.
    ''' </summary>
    Friend Shared Sub Invoke(o As Insert, value As Double)
        o.Segment3AngleAMult = value
    End Sub
End Class
