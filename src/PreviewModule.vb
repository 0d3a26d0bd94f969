Imports Rhino
Imports Rhino.Geometry
Imports Rhino.Display
Imports System.Drawing
Imports Rhino.Render

Public Module PreviewModule
    ''' <summary>
    ''' PreviewConduit class to draw objects in the viewport
    ''' </summary>
    Public PreviewConduit As New PreviewConduitClass()

    ''' <summary>
    ''' Class to store preview objects
    ''' </summary>
    Public Class PreviewObject
        Public Geometry As GeometryBase
        Public LayerType As String
        Public Color As Color = System.Drawing.Color.Empty
    End Class

    Partial Public Class PreviewConduitClass : Inherits DisplayConduit

        Public PreviewObjects As List(Of PreviewObject)
        Public EdgeColor As Color
        Public TransparencyLast As Double
        Public TransparencyComponent As Double
        Public TransparencyInsert As Double

        Public Sub New()
            PreviewObjects = New List(Of PreviewObject)
            TransparencyLast = 0.0  ' Default transparency value for last item
            EdgeColor = Color.Black
            TransparencyComponent = 0.0  ' Default transparency value for components
            TransparencyInsert = 0.0  ' Default transparency value for inserts
        End Sub

        ''' <summary>
        ''' Add a BREP to the preview
        ''' </summary>
        Public Sub AddPreviewObject(ByVal geo As GeometryBase, ByVal layerType As String, Optional ByVal color As Color = Nothing)

            Dim currentGroundPlane As GroundPlane = RhinoDoc.ActiveDoc.RenderSettings.GroundPlane
            currentGroundPlane.BeginChange(Rhino.Render.RenderContent.ChangeContexts.Ignore)  ' Set a context for the change
            ' EndChange runs even if disabling fails, so the change is always closed.
            Try
                currentGroundPlane.Enabled = False  ' Hide the ground plane
            Finally
                currentGroundPlane.EndChange()  ' End the change and update properly
            End Try


            Dim po As PreviewObject = New PreviewObject With {.Geometry = geo, .LayerType = layerType}
            ' A colour left out compares equal to Nothing, so Color stays Empty and the layer
            ' colour is used when drawing.
            If color <> Nothing Then po.Color = color
            PreviewObjects.Add(po)

            ' Enabling the conduit and redrawing makes the new object show at once.
            Me.Enabled = True
            RhinoDoc.ActiveDoc.Views.Redraw()

        End Sub

        ''' <summary>
        ''' Get the transparency for the given layer type
        ''' </summary>
        Private Function GetTransparencyForLayer(ByVal layerType As String) As Double
            Select Case layerType
                Case "LAST"
                    Return TransparencyLast
                Case "COMPONENT"
                    Return TransparencyComponent
                Case "INSERT"
                    Return TransparencyInsert
                ' Unknown layer types are treated as fully opaque.
                Case Else
                    Return 0.0  ' Default transparency
            End Select
        End Function

        ''' <summary>
        ''' The colour of the document layer kept for the given layer type; grey when there is none.
        ''' </summary>
        Private Function GetLayerColor(ByVal layerType As String) As Color
            Dim settings As DocumentSettings = BrariRex.BrariRexPlugIn.Instance.CurrentDocumentSettings
            Dim layer As Rhino.DocObjects.Layer = Nothing
            If settings IsNot Nothing Then
                Select Case layerType
                    Case "LAST"
                        layer = settings.LayerLast
                    Case "COMPONENT"
                        layer = settings.LayerBottom
                    Case "INSERT"
                        layer = settings.LayerInsert
                End Select
            End If
            If layer Is Nothing Then Return Color.Gray
            Return layer.Color
        End Function

        ''' <summary>
        ''' Override the PostDrawObjects function
        ''' </summary>
        Protected Overrides Sub PostDrawObjects(e As DrawEventArgs)

            ' With nothing to draw, the filtering and sorting below are skipped.
            If PreviewObjects Is Nothing OrElse PreviewObjects.Count = 0 Then Return

            ' Erstelle eine Liste der sichtbaren Objekte (nicht vollständig transparent)
            Dim filteredPoList = PreviewObjects.Where(Function(po) GetTransparencyForLayer(po.LayerType) < 1.0).ToList()

            ' Zeichne zuerst die undurchsichtigen Objekte
            For Each po As PreviewObject In filteredPoList.Where(Function(po2) GetTransparencyForLayer(po2.LayerType) = 0.0)
                ' Opaque objects (transparency 0) go first so translucent ones drawn later blend
                ' over them.
                DrawPreviewObject(e, po)
            Next

            ' Liste der transparenten Objekte
            Dim transparentPoList = filteredPoList.Where(Function(po2) GetTransparencyForLayer(po2.LayerType) > 0.0).ToList()

            Dim viewport As RhinoViewport = e.Display.Viewport

            ' Sortiere die Objekte nach Abstand zur Kamera, wobei die entferntesten zuerst kommen (von hinten nach vorne)
            transparentPoList.Sort(Function(a, b)
                                       ' Distance is taken from the bounding-box centre, not the
                                       ' nearest surface, so large overlapping objects can still
                                       ' blend in the wrong order.
                                       Dim distanceA As Double = a.Geometry.GetBoundingBox(True).Center.DistanceTo(viewport.CameraLocation)
                                       Dim distanceB As Double = b.Geometry.GetBoundingBox(True).Center.DistanceTo(viewport.CameraLocation)

                                       ' Wenn die entferntesten zuerst angezeigt werden sollen
                                       Return distanceB.CompareTo(distanceA)  ' Beachte die Reihenfolge von a und b
                                   End Function)

            ' Zeichne die Objekte in richtiger Reihenfolge nach Abstand
            For Each po As PreviewObject In transparentPoList
                ' Zeichne das Objekt
                DrawPreviewObject(e, po)
            Next

        End Sub

        ''' <summary>
        ''' Draw the PreviewObject
        ''' </summary>
        Private Sub DrawPreviewObject(ByVal e As DrawEventArgs, ByVal po As PreviewObject)

            ' Color.Empty means no custom colour was given.
            Dim HasCustomColor As Boolean = po.Color <> Color.Empty
            Dim c As Color = If(HasCustomColor, po.Color, GetLayerColor(po.LayerType))

            ' Setze Transparenz aus den Einstellungen (TransparencyLast, TransparencyComponent, TransparencyInsert)
            Dim transparency As Double = GetTransparencyForLayer(po.LayerType)
            ' At 1.0 or above an object is invisible and is not drawn.
            If transparency >= 1.0 Then Return

            Dim dm As New DisplayMaterial()
            dm.Diffuse = c
            dm.Transparency = transparency
            dm.Specular = Color.White
            dm.Shine = 0.5

            ' Only Brep and SubD geometry is drawn; any other type is skipped without notice.
            If TypeOf po.Geometry Is Brep Then
                ' Draw as Brep
                e.Display.DrawBrepShaded(CType(po.Geometry, Brep), dm)
                e.Display.DrawBrepWires(CType(po.Geometry, Brep), EdgeColor, 1)

            Else
                ' Draw as SubD
                If TypeOf po.Geometry Is SubD Then
                    e.Display.DrawSubD(CType(po.Geometry, SubD), dm)
                    e.Display.DrawSubDWires(CType(po.Geometry, SubD), EdgeColor, 3)
                Else
                    Return
                End If
            End If

        End Sub

#Region "Bounding Box Calculations"
        ''' <summary>
        ''' The preview geometry is added to the view bounds so the viewport's clipping does not cut
        ''' it off.
        ''' </summary>
        Protected Overrides Sub CalculateBoundingBox(e As CalculateBoundingBoxEventArgs)

            ' Berechne die BoundingBox für alle `PreviewObject`s
            If PreviewObjects Is Nothing OrElse PreviewObjects.Count = 0 Then
                Return
            End If

            For Each po As PreviewObject In PreviewObjects
                ' Objects at full transparency are still counted in the bounds.
                e.IncludeBoundingBox(po.Geometry.GetBoundingBox(True))
            Next po

        End Sub

#End Region

        ''' <summary>
        ''' Clear the preview
        ''' </summary>
        Public Sub ClearPreview()

            Dim DOC As RhinoDoc = RhinoDoc.ActiveDoc

            ' The conduit is disabled before the list is emptied, so no further draw pass uses the
            ' objects being removed.
            Me.Enabled = False
            PreviewObjects.Clear()

            ' Redraw only when a document with views exists.
            If DOC IsNot Nothing AndAlso DOC.Views IsNot Nothing Then
                DOC.Views.Redraw()
            End If

        End Sub

    End Class

End Module
