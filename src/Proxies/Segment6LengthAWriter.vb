''' <summary>
''' Same assignment as Segment6LengthASetter, exposed as Write rather than Invoke.
''' </summary>
Friend NotInheritable Class Segment6LengthAWriter
    Friend Shared Sub Write(o As Insert, value As Double)
        o.Segment6LengthA = value
    End Sub
End Class
