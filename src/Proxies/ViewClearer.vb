''' <summary>
''' Calls ClearPreview on PreviewModule's shared PreviewConduit, taking no arguments and keeping no
''' state.
''' </summary>
Friend NotInheritable Class ViewClearer
    Friend Shared Sub Clear()
        PreviewModule.PreviewConduit.ClearPreview()
    End Sub
End Class
