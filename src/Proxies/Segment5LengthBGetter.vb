''' <summary>
''' Reads Segment5LengthB, which Segment5LengthBSetter and Segment5LengthBWriter assign.
''' </summary>
Friend NotInheritable Class Segment5LengthBGetter
    Friend Shared Function Invoke(o As Insert) As Double
        Return o.Segment5LengthB
    End Function
End Class
