' Members of the preview module's conduit that files of the first commit call and that no file
' declares (DESIGN.md, "Members that exist nowhere").
Imports Rhino.Geometry
Imports System.Drawing

Partial Module PreviewModule
    ' The attributes the last's parts and its preview are added with.
    Public Function CurrentAttribute(settings As DocumentSettings) As Object
        Return settings.LastAttributes
    End Function

    Public Function PreviewAttribute(settings As DocumentSettings) As Object
        Return settings.LastSurfaceAttributes
    End Function

    Partial Public Class PreviewConduitClass
        ''' <summary>Adds the geometry to the preview under its layer type (AddPreviewObject).</summary>
        Public Sub AddObject(geo As GeometryBase, layerType As String, color As Object)
            If color Is Nothing Then AddPreviewObject(geo, layerType) Else AddPreviewObject(geo, layerType, CType(color, System.Drawing.Color))
        End Sub
    End Class
End Module

Partial Public Module PreviewModule
    Partial Public Class PreviewConduitClass
        ' The build buttons
        ''' <summary>
        ''' Draws an object in the preview under the layer type given, as the bottom's commit
        ''' (Bottom.CommitObject.vb) shows a coupler it does not add to the document.
        ''' </summary>
        Public Sub DrawObject(ByVal geo As GeometryBase, ByVal layerType As String, ByVal color As Color)
            AddPreviewObject(geo, layerType, color)
        End Sub
    End Class
End Module
