''' <summary>
''' Sets ArchGirthMult, the same property that Parameter33.Read returns, to value.
''' </summary>
Friend NotInheritable Class Parameter33Writer
    Friend Shared Sub Write(o As Last, value As Double)
        o.ArchGirthMult = value
    End Sub
End Class
