''' <summary>
''' Same assignment as Segment8AngleBSetter, exposed as Write.
''' </summary>
Friend NotInheritable Class Segment8AngleBWriter
    Friend Shared Sub Write(o As Insert, value As Double)
        o.Segment8AngleB = value
    End Sub
End Class
