Friend NotInheritable Class Segment1AngleBMultSetter
    ''' <summary>
    ''' Assigns value to the Insert's Segment1AngleBMult, with no range check.
    ''' </summary>
    Friend Shared Sub Invoke(o As Insert, value As Double)
        o.Segment1AngleBMult = value
    End Sub
End Class
