''' <summary>
''' Sets IsBodySeed, which LastStatusReaderB reads back.
''' </summary>
Friend NotInheritable Class LastStatusWriterB
    Friend Shared Sub SetValue(o As Last, value As Boolean)
        o.IsBodySeed = value
    End Sub
End Class
