''' <summary>
''' Reads Segment8LengthB; Segment8LengthBReader offers the same read.
''' </summary>
Friend NotInheritable Class Segment8LengthBGetter
    Friend Shared Function Invoke(o As Insert) As Double
        Return o.Segment8LengthB
    End Function
End Class
