' Stand-in for the CAD host's API (RhinoCommon), namespace Rhino.Render: render contents and settings, kept as plain values.
Imports System.Drawing

Namespace Rhino.Render

    Public Partial Class RenderContent
        Public Enum ChangeContexts
            UI = 0
            Drop = 1
            Program = 2
            Ignore = 3
            Tree = 4
            Undo = 5
            UpdateFromRenderContent = 6
            Serialize = 7
            RealTimeUI = 8
        End Enum

        Private _changeDepth As Integer

        Public Property Name As String = ""
        Public Property Id As Guid = Guid.NewGuid()
        Public Property Parent As RenderContent

        Public Sub BeginChange(changeContext As ChangeContexts)
            ' The change context is ignored and only a nesting count is kept, whereas RhinoCommon
            ' sends change notifications when the outermost EndChange runs.
            _changeDepth += 1
        End Sub

        Public Function EndChange() As Boolean
            If _changeDepth = 0 Then Return False
            _changeDepth -= 1
            Return True
        End Function

        Public Function ChangeParent(parent As RenderContent, childSlotName As String) As Boolean
            Me.Parent = parent
            Return True
        End Function
    End Class

    Public Partial Class RenderMaterial
        Inherits RenderContent
    End Class

    Public Partial Class GroundPlane
        Private _changeDepth As Integer

        Public Property Enabled As Boolean

        Public Sub BeginChange(changeContext As RenderContent.ChangeContexts)
            _changeDepth += 1
        End Sub

        Public Function EndChange() As Boolean
            If _changeDepth = 0 Then Return False
            _changeDepth -= 1
            Return True
        End Function
    End Class

    ''' <summary>The realtime display mode of a view; the stand-in names it after the viewport's display mode.</summary>
    Public Partial Class RealtimeDisplayMode
        Friend Sub New(name As String)
            Me.Name = name
        End Sub
        Public ReadOnly Property Name As String
    End Class

    Public Partial Class RenderSettings
        Public ReadOnly Property GroundPlane As New GroundPlane()
    End Class

End Namespace
