Friend NotInheritable Class Segment3LengthAMultSetter
    ''' <summary>
    ''' Assigns value to the Insert's Segment3LengthAMult, with no range check.
    ''' </summary>
    Friend Shared Sub Invoke(o As Insert, value As Double)
        o.Segment3LengthAMult = value
    End Sub
End Class
