Friend NotInheritable Class Segment3LengthAGetter
    ''' <summary>
    ''' Returns the Insert's Segment3LengthA, which both Segment3LengthA writers assign.
    ''' </summary>
    Friend Shared Function Invoke(o As Insert) As Double
        Return o.Segment3LengthA
    End Function
End Class
