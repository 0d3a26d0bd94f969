''' <summary>
''' Reads Segment6LengthB, which Segment6LengthBSetter and Segment6LengthBWriter assign.
''' </summary>
Friend NotInheritable Class Segment6LengthBGetter
    Friend Shared Function Invoke(o As Insert) As Double
        Return o.Segment6LengthB
    End Function
End Class
