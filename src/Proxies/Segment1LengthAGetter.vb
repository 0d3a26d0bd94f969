Friend NotInheritable Class Segment1LengthAGetter
    ''' <summary>
    ''' Returns the Insert's Segment1LengthA, the value Segment1LengthASetter assigns.
    ''' </summary>
    Friend Shared Function Invoke(o As Insert) As Double
        Return o.Segment1LengthA
    End Function
End Class
