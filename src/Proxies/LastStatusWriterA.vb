''' <summary>
''' Sets IsToeSeed, which LastStatusReaderA reads back.
''' </summary>
Friend NotInheritable Class LastStatusWriterA
    Friend Shared Sub SetValue(o As Last, value As Boolean)
        o.IsToeSeed = value
    End Sub
End Class
