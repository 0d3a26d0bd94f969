''' <summary>
''' Returns QuadMeshCount of the given Last as an Integer, the type QuadCountSetter takes.
''' </summary>
Friend NotInheritable Class QuadCountSource
    Friend Shared Function GetCount(o As Last) As Integer
        Return o.QuadMeshCount
    End Function
End Class
