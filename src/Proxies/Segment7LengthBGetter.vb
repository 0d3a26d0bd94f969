''' <summary>
''' Reads Segment7LengthB; Segment7LengthBReader offers the same read.
''' </summary>
Friend NotInheritable Class Segment7LengthBGetter
    Friend Shared Function Invoke(o As Insert) As Double
        Return o.Segment7LengthB
    End Function
End Class
