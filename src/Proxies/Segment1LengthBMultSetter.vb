Friend NotInheritable Class Segment1LengthBMultSetter
    ''' <summary>
    ''' Assigns value to the Insert's Segment1LengthBMult, with no range check.
    ''' </summary>
    Friend Shared Sub Invoke(o As Insert, value As Double)
        o.Segment1LengthBMult = value
    End Sub
End Class
