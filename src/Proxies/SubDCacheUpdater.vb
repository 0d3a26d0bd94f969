''' <summary>
''' Refreshes the SubD's surface mesh cache, lazily when lazyUpdate is True.
''' </summary>
Friend NotInheritable Class SubDCacheUpdater
    Friend Shared Sub Update(subd As Rhino.Geometry.SubD, lazyUpdate As Boolean)
        subd.UpdateSurfaceMeshCache(lazyUpdate)
    End Sub
End Class
