' Stand-in for the CAD host's API (RhinoCommon), namespace Rhino.Display: views, viewports, display conduits.
' Nothing is drawn: the pipeline's draw calls do no rendering.
Imports System.Drawing
Imports Rhino.Geometry

Namespace Rhino.Display

    Public Partial Class RhinoView
        Private ReadOnly _viewport As RhinoViewport

        Friend Sub New(doc As RhinoDoc, name As String)
            Document = doc
            _viewport = New RhinoViewport(Me, name)
        End Sub

        Public ReadOnly Property Document As RhinoDoc

        Public ReadOnly Property ActiveViewport As RhinoViewport
            Get
                Return _viewport
            End Get
        End Property

        Public ReadOnly Property ActiveViewportID As Guid
            Get
                Return _viewport.Id
            End Get
        End Property

        Public Property Maximized As Boolean

        Public Property Size As Size = New Size(800, 600)

        ''' <summary>The view's realtime display mode, named after the viewport's display mode.</summary>
        Public ReadOnly Property RealtimeDisplayMode As Render.RealtimeDisplayMode
            Get
                Return New Render.RealtimeDisplayMode(If(_viewport.DisplayMode Is Nothing, "", _viewport.DisplayMode.EnglishName))
            End Get
        End Property


        Public Sub Redraw()
            ' In RhinoCommon, Redraw draws the view's objects. In this stub it only runs each
            ' enabled conduit's hooks, and only while the document's redraw is enabled.
            If Document IsNot Nothing AndAlso Document.Views.RedrawEnabled Then DisplayConduit.DrawAll(Document, Me)
        End Sub
    End Class

    Public Partial Class RhinoViewport
        Friend Sub New(view As RhinoView, name As String)
            ParentView = view
            Me.Name = name
            Id = Guid.NewGuid()
            Select Case name
                Case "Top" : CameraLocation = New Point3d(0, 0, 100) : IsParallelProjection = True
                Case "Front" : CameraLocation = New Point3d(0, -100, 0) : IsParallelProjection = True
                Case "Right" : CameraLocation = New Point3d(100, 0, 0) : IsParallelProjection = True
                Case Else : CameraLocation = New Point3d(100, -100, 100)
            End Select
            CameraTarget = New Point3d(0, 0, 0)
            DisplayMode = DisplayModeDescription.FindByName(If(IsParallelProjection, "Wireframe", "Shaded"))
        End Sub

        Public ReadOnly Property ParentView As RhinoView
        Public ReadOnly Property Id As Guid
        Public Property Name As String
        Public Property CameraLocation As Point3d
        Public Property CameraTarget As Point3d
        Public Property IsParallelProjection As Boolean
        Public Property DisplayMode As DisplayModeDescription

        Public ReadOnly Property CameraDirection As Vector3d
            Get
                Return CameraTarget - CameraLocation
            End Get
        End Property

        Public Property Size As Size
            Get
                Return ParentView.Size
            End Get
            Set(value As Size)
                ParentView.Size = value
            End Set
        End Property

        Public ReadOnly Property IsPerspectiveProjection As Boolean
            Get
                Return Not IsParallelProjection
            End Get
        End Property

        Public Sub SetCameraDirection(cameraDirection As Vector3d, updateTargetLocation As Boolean)
            If updateTargetLocation Then
                CameraTarget = CameraLocation + cameraDirection
            Else
                CameraLocation = CameraTarget - cameraDirection
            End If
        End Sub

        ''' <summary>Looks straight down on the plane through origin with those axes, from the camera's distance.</summary>
        Public Function SetToPlanView(planeOrigin As Point3d, planeXaxis As Vector3d, planeYaxis As Vector3d, setConstructionPlane As Boolean) As Boolean
            Dim normal As Vector3d = Vector3d.CrossProduct(planeXaxis, planeYaxis)
            If Not normal.Unitize() Then Return False
            Dim distance As Double = CameraLocation.DistanceTo(CameraTarget)
            CameraTarget = planeOrigin
            CameraLocation = planeOrigin + normal * distance
            ' In this stub the setConstructionPlane argument is ignored, whereas Rhino also sets
            ' the construction plane when it is True.
            IsParallelProjection = True
            Return True
        End Function

        ''' <summary>A frustum around the target as wide as the camera is far from it (aspect from the view's size).</summary>
        Public Function GetFrustum(ByRef left As Double, ByRef right As Double, ByRef bottom As Double, ByRef top As Double, ByRef nearDistance As Double, ByRef farDistance As Double) As Boolean
            Dim distance As Double = CameraLocation.DistanceTo(CameraTarget)
            Dim halfWidth As Double = distance / 2
            Dim halfHeight As Double = halfWidth * Size.Height / Math.Max(1, Size.Width)
            left = -halfWidth : right = halfWidth : bottom = -halfHeight : top = halfHeight
            nearDistance = distance / 100 : farDistance = distance * 2
            Return distance > 0
        End Function

        Public Function ChangeToParallelProjection(symmetricFrustum As Boolean) As Boolean
            IsParallelProjection = True
            Return True
        End Function

        Public Function ChangeToPerspectiveProjection(symmetricFrustum As Boolean, lensLength As Double) As Boolean
            ' In this stub the lensLength and symmetricFrustum arguments are ignored, whereas
            ' Rhino applies the given lens length.
            IsParallelProjection = False
            Return True
        End Function

        ''' <summary>Aims the camera at the centre of the document's visible objects.</summary>
        Public Function ZoomExtents() As Boolean
            Dim doc As RhinoDoc = ParentView.Document
            If doc Is Nothing Then Return False
            Dim box As BoundingBox = BoundingBox.Empty
            For Each o As DocObjects.RhinoObject In doc.Objects
                If o.Visible AndAlso o.Geometry IsNot Nothing Then box.Union(o.Geometry.GetBoundingBox(True))
            Next
            If Not box.IsValid Then Return False
            Return ZoomBoundingBox(box)
        End Function

        Public Function ZoomBoundingBox(box As BoundingBox) As Boolean
            If Not box.IsValid Then Return False
            ' In this stub the camera only slides to the box centre at its old distance, whereas
            ' Rhino also changes the zoom so that the box fits the view.
            Dim shift As Vector3d = box.Center - CameraTarget
            CameraTarget = box.Center
            CameraLocation = CameraLocation + shift
            Return True
        End Function
    End Class

    ''' <summary>A saved camera.</summary>
    Public Partial Class ViewportInfo
        Public Sub New(viewport As RhinoViewport)
            CameraLocation = viewport.CameraLocation
            CameraTarget = viewport.CameraTarget
            IsParallelProjection = viewport.IsParallelProjection
        End Sub
        Public Property CameraLocation As Point3d
        Public Property CameraTarget As Point3d
        Public Property IsParallelProjection As Boolean

        Friend Sub ApplyTo(viewport As RhinoViewport)
            viewport.CameraLocation = CameraLocation
            viewport.CameraTarget = CameraTarget
            viewport.IsParallelProjection = IsParallelProjection
        End Sub
    End Class

    ''' <summary>How a view is captured to a page: the view, the page size in pixels and the resolution.</summary>
    Public Partial Class ViewCaptureSettings
        Public Sub New(sourceView As RhinoView, mediaSize As Size, dpi As Double)
            ' In this stub the sourceView argument is ignored and no view is kept.
            Me.MediaSize = mediaSize
            Me.Resolution = dpi
        End Sub

        Public ReadOnly Property MediaSize As Size
        Public ReadOnly Property Resolution As Double
        Public Property WireThicknessScale As Double = 1.0

        ''' <summary>
        ''' In this stub the margins are not stored, and MaximizePrintableArea below does nothing
        ''' either, whereas Rhino changes the capture area in both.
        ''' </summary>
        Public Sub SetMarginBounds(lengthUnits As UnitSystem, left As Double, top As Double, right As Double, bottom As Double)
        End Sub

        Public Sub MaximizePrintableArea()
        End Sub
    End Class

    Public Partial Class DisplayModeDescription
        Private Shared ReadOnly _modes As DisplayModeDescription() = {
            New DisplayModeDescription("Wireframe"), New DisplayModeDescription("Shaded"), New DisplayModeDescription("Rendered"),
            New DisplayModeDescription("Ghosted"), New DisplayModeDescription("X-Ray"), New DisplayModeDescription("Technical"),
            New DisplayModeDescription("Artistic"), New DisplayModeDescription("Pen"), New DisplayModeDescription("Arctic")}

        Private Sub New(name As String)
            EnglishName = name
            ' Each mode gets a fresh Guid every run, whereas Rhino's built-in display modes keep
            ' fixed ids.
            Id = Guid.NewGuid()
        End Sub

        Public ReadOnly Property EnglishName As String
        Public ReadOnly Property Id As Guid

        Public ReadOnly Property LocalName As String
            Get
                ' In this stub the English name is always returned, whereas Rhino gives the name
                ' in the user's language.
                Return EnglishName
            End Get
        End Property

        Public Shared Function FindByName(englishName As String) As DisplayModeDescription
            Return _modes.FirstOrDefault(Function(m) String.Equals(m.EnglishName, englishName, StringComparison.OrdinalIgnoreCase))
        End Function
    End Class

    Public Partial Class DisplayMaterial
        Public Property Diffuse As Color = Color.White
        Public Property Specular As Color = Color.White
        Public Property Transparency As Double
        Public Property Shine As Double
    End Class

    ''' <summary>The drawing pipeline of a view. Draw calls render nothing here.</summary>
    Public Partial Class DisplayPipeline
        Private _depthTesting As New Stack(Of Boolean)

        Friend Sub New(viewport As RhinoViewport)
            Me.Viewport = viewport
        End Sub

        Public ReadOnly Property Viewport As RhinoViewport

        Public Sub PushDepthTesting(enable As Boolean)
            _depthTesting.Push(enable)
        End Sub

        Public Sub PopDepthTesting()
            If _depthTesting.Count > 0 Then _depthTesting.Pop()
        End Sub

        Public Sub DrawLine(line As Line, color As Color, thickness As Integer)
        End Sub

        Public Sub DrawLine(from As Point3d, [to] As Point3d, color As Color, thickness As Integer)
        End Sub

        Public Sub DrawBrepShaded(brep As Brep, material As DisplayMaterial)
        End Sub

        Public Sub DrawBrepWires(brep As Brep, color As Color, wireDensity As Integer)
        End Sub

        Public Sub DrawSubD(subd As SubD, material As DisplayMaterial)
        End Sub

        Public Sub DrawSubDWires(subd As SubD, color As Color, thickness As Single)
        End Sub
    End Class

    Public Class DrawEventArgs
        Inherits EventArgs
        Friend Sub New(doc As RhinoDoc, view As RhinoView)
            RhinoDoc = doc
            Viewport = view.ActiveViewport
            Display = New DisplayPipeline(Viewport)
        End Sub
        Public ReadOnly Property RhinoDoc As RhinoDoc
        Public ReadOnly Property Viewport As RhinoViewport
        Public ReadOnly Property Display As DisplayPipeline
    End Class

    Public Class CalculateBoundingBoxEventArgs
        Inherits DrawEventArgs
        Private _box As BoundingBox = BoundingBox.Empty
        Friend Sub New(doc As RhinoDoc, view As RhinoView)
            MyBase.New(doc, view)
        End Sub
        Public ReadOnly Property BoundingBox As BoundingBox
            Get
                Return _box
            End Get
        End Property
        Public Sub IncludeBoundingBox(box As BoundingBox)
            _box.Union(box)
        End Sub
    End Class

    ''' <summary>A display conduit: while enabled, it is called on each redraw.</summary>
    Public MustInherit Partial Class DisplayConduit
        Private Shared ReadOnly _enabled As New List(Of DisplayConduit)

        Public Property Enabled As Boolean
            Get
                Return _enabled.Contains(Me)
            End Get
            Set(value As Boolean)
                If value AndAlso Not _enabled.Contains(Me) Then _enabled.Add(Me)
                If Not value Then _enabled.Remove(Me)
            End Set
        End Property

        Protected Overridable Sub CalculateBoundingBox(e As CalculateBoundingBoxEventArgs)
        End Sub

        Protected Overridable Sub PreDrawObjects(e As DrawEventArgs)
        End Sub

        Protected Overridable Sub PostDrawObjects(e As DrawEventArgs)
        End Sub

        Protected Overridable Sub DrawForeground(e As DrawEventArgs)
        End Sub

        Protected Overridable Sub DrawOverlay(e As DrawEventArgs)
        End Sub

        ''' <summary>One redraw of a view: each enabled conduit in turn, in the host's order.</summary>
        Friend Shared Sub DrawAll(doc As RhinoDoc, view As RhinoView)
            If view Is Nothing Then Return
            For Each c As DisplayConduit In _enabled.ToList()
                ' In this stub the box that the conduit gathers is thrown away, whereas Rhino uses
                ' the gathered boxes to set the view's clipping.
                c.CalculateBoundingBox(New CalculateBoundingBoxEventArgs(doc, view))
                Dim e As New DrawEventArgs(doc, view)
                c.PreDrawObjects(e)
                c.PostDrawObjects(e)
                c.DrawForeground(e)
                c.DrawOverlay(e)
            Next
        End Sub
    End Class

End Namespace
