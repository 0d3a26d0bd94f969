''' <summary>
''' Writes the IntendedSockThickness of a Last, which BaseValueReader reads back under either name.
''' </summary>
Friend NotInheritable Class BaseValueWriter
    Friend Shared Sub Write(o As Last, value As Double)
        o.IntendedSockThickness = value
    End Sub
End Class
