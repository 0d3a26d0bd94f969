' Stand-in for the CAD host's API (RhinoCommon): the members EndEdit and UpdateLast call that the
' stand-in lacked: the current layer by index, a layer's visibility in one viewport, and the
' crosshair and status-bar appearance settings.
Namespace Rhino.DocObjects.Tables
    Partial Public Class LayerTable
        Public Function SetCurrentLayerIndex(layerIndex As Integer, quiet As Boolean) As Boolean
            If layerIndex < 0 OrElse layerIndex >= Count Then Return False
            CurrentLayerIndex = layerIndex
            Return True
        End Function
    End Class
End Namespace

Namespace Rhino.DocObjects
    Partial Public Class Layer
        Private ReadOnly _perViewportVisible As New Dictionary(Of Guid, Boolean)
        Public Sub SetPerViewportVisible(viewportId As Guid, visible As Boolean)
            _perViewportVisible(viewportId) = visible
        End Sub
        Public Function PerViewportIsVisible(viewportId As Guid) As Boolean
            Dim v As Boolean
            Return If(_perViewportVisible.TryGetValue(viewportId, v), v, IsVisible)
        End Function
    End Class
End Namespace

Namespace Rhino.ApplicationSettings
    Public NotInheritable Class AppearanceSettings
        Private Sub New()
        End Sub
        Public Shared Property ShowCrosshairs As Boolean
        Public Shared Property ShowStatusBar As Boolean = True
    End Class
End Namespace
