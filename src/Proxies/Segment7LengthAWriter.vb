''' <summary>
''' Repeats Segment7LengthASetter's assignment under the method name Write.
''' </summary>
Friend NotInheritable Class Segment7LengthAWriter
    Friend Shared Sub Write(o As Insert, value As Double)
        o.Segment7LengthA = value
    End Sub
End Class
