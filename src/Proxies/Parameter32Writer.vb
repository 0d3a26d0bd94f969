''' <summary>
''' Sets ArchGirthAlt, the same property that Parameter32.Read returns, to value.
''' </summary>
Friend NotInheritable Class Parameter32Writer
    Friend Shared Sub Write(o As Last, value As Double)
        o.ArchGirthAlt = value
    End Sub
End Class
