Friend NotInheritable Class Segment3LengthBGetter
    ''' <summary>
    ''' Returns the Insert's Segment3LengthB, which both Segment3LengthB writers assign.
    ''' </summary>
    Friend Shared Function Invoke(o As Insert) As Double
        Return o.Segment3LengthB
    End Function
End Class
