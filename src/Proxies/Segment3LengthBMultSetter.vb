Friend NotInheritable Class Segment3LengthBMultSetter
    ''' <summary>
    ''' Assigns value to the Insert's Segment3LengthBMult, with no range check.
    ''' </summary>
    Friend Shared Sub Invoke(o As Insert, value As Double)
        o.Segment3LengthBMult = value
    End Sub
End Class
