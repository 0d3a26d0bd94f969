''' <summary>
''' Returns Segment5LengthA, which Segment5LengthASetter and Segment5LengthAWriter both assign.
''' </summary>
Friend NotInheritable Class Segment5LengthAGetter
    Friend Shared Function Invoke(o As Insert) As Double
        Return o.Segment5LengthA
    End Function
End Class
