Friend NotInheritable Class Segment5AngleAMultSetter
    ''' <summary>
    ''' Assigns value to the Insert's Segment5AngleAMult, with no range check.
    ''' </summary>
    Friend Shared Sub Invoke(o As Insert, value As Double)
        o.Segment5AngleAMult = value
    End Sub
End Class
