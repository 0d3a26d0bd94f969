''' <summary>
''' Sets ArchLength, a different property from the MedialArchLength that LastWriterW sets.
''' </summary>
Friend NotInheritable Class LastWriterU
    Friend Shared Sub SetValue(o As Last, value As Double)
        o.ArchLength = value
    End Sub
End Class
