''' <summary>
''' Returns QuadMeshCount, the same property that RemeshCountReader.Invoke returns under another
''' name.
''' </summary>
Friend NotInheritable Class RemeshTargetReader
    Friend Shared Function GetValue(o As Last) As Integer
        Return o.QuadMeshCount
    End Function
End Class
