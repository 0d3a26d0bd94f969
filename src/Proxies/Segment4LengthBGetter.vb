Friend NotInheritable Class Segment4LengthBGetter
    ''' <summary>
    ''' Returns the Insert's Segment4LengthB, which both Segment4LengthB writers assign.
    ''' </summary>
    Friend Shared Function Invoke(o As Insert) As Double
        Return o.Segment4LengthB
    End Function
End Class
