' Members of PreviewModule that Last.44.vb calls and that no file declares (DESIGN.md, "Members that exist nowhere").
Imports Rhino.Geometry

Partial Module PreviewModule
    ' Part #38: the attributes the last's parts and its preview are added with.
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
