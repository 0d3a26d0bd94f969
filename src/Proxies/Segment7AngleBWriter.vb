''' <summary>
''' Same assignment as Segment7AngleBSetter, exposed as Write.
''' </summary>
Friend NotInheritable Class Segment7AngleBWriter
    Friend Shared Sub Write(o As Insert, value As Double)
        o.Segment7AngleB = value
    End Sub
End Class
