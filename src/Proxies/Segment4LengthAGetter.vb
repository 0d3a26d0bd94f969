Friend NotInheritable Class Segment4LengthAGetter
    ''' <summary>
    ''' Returns the Insert's Segment4LengthA, which both Segment4LengthA writers assign.
    ''' </summary>
    Friend Shared Function Invoke(o As Insert) As Double
        Return o.Segment4LengthA
    End Function
End Class
