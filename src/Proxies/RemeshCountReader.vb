''' <summary>
''' Returns QuadMeshCount of the Last, the same property that RemeshTargetReader.GetValue returns.
''' </summary>
Friend NotInheritable Class RemeshCountReader
    Friend Shared Function Invoke(o As Last) As Integer
        Return o.QuadMeshCount
    End Function
End Class
