Friend NotInheritable Class Segment3AngleBMultSetter
    ''' <summary>
    ''' Assigns value to the Insert's Segment3AngleBMult, with no range check.
    ''' </summary>
    Friend Shared Sub Invoke(o As Insert, value As Double)
        o.Segment3AngleBMult = value
    End Sub
End Class
