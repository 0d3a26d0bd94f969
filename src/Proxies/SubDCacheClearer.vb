''' <summary>
''' Updates the SubD's surface mesh cache; lazyUpdate defers work until it is needed.
''' </summary>
Friend NotInheritable Class SubDCacheClearer
    Friend Shared Sub Invoke(subD As Rhino.Geometry.SubD, lazyUpdate As Boolean)
        subD.UpdateSurfaceMeshCache(lazyUpdate)
    End Sub
End Class
