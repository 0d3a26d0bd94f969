Friend NotInheritable Class Segment4AngleBMultSetter
    ''' <summary>
    ''' Assigns value to the Insert's Segment4AngleBMult, with no range check.
    ''' </summary>
    Friend Shared Sub Invoke(o As Insert, value As Double)
        o.Segment4AngleBMult = value
    End Sub
End Class
