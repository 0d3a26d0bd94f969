''' <summary>
''' Both subs call ClearPreview on the given conduit, so Remove and Refresh behave the same.
''' </summary>
Friend NotInheritable Class ConduitRegistry
    Friend Shared Sub Remove(conduit As PreviewModule.PreviewConduitClass)
        conduit.ClearPreview()
    End Sub
    Friend Shared Sub Refresh(conduit As PreviewModule.PreviewConduitClass)
        conduit.ClearPreview()
    End Sub
End Class
