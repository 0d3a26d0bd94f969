''' <summary>
''' Same assignment as Segment5LengthASetter, published as Write instead of Invoke.
''' </summary>
Friend NotInheritable Class Segment5LengthAWriter
    Friend Shared Sub Write(o As Insert, value As Double)
        o.Segment5LengthA = value
    End Sub
End Class
