Friend NotInheritable Class Parameter31Writer
    Friend Shared Sub Write(o As Last, value As Double)
        o.ArchGirth = value
    End Sub
End Class
