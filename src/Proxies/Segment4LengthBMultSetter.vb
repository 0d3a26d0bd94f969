Friend NotInheritable Class Segment4LengthBMultSetter
    ''' <summary>
    ''' Assigns value to the Insert's Segment4LengthBMult, with no range check.
    ''' </summary>
    Friend Shared Sub Invoke(o As Insert, value As Double)
        o.Segment4LengthBMult = value
    End Sub
End Class
