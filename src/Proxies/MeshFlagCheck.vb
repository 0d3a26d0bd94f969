''' <summary>
''' KeepMesh returns the Last's AddFormMesh flag as stored.
''' </summary>
Friend NotInheritable Class MeshFlagCheck
    Friend Shared Function KeepMesh(o As Last) As Boolean
        Return o.AddFormMesh
    End Function
End Class
