''' <summary>
''' Returns Segment6LengthA, which both Segment6LengthASetter and Segment6LengthAWriter assign.
''' </summary>
Friend NotInheritable Class Segment6LengthAGetter
    Friend Shared Function Invoke(o As Insert) As Double
        Return o.Segment6LengthA
    End Function
End Class
