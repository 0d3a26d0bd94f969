' Members of the preview module's conduit that files of the first commit call and that no file
' declares (DESIGN.md, "Members that exist nowhere").
Imports Rhino.Geometry
Imports System.Drawing

Partial Public Module PreviewModule
    Partial Public Class PreviewConduitClass
        ' Part #37 (the build buttons)
        ''' <summary>
        ''' Draws an object in the preview under the layer type given, as the bottom's commit
        ''' (Bottom.14.vb) shows a coupler it does not add to the document.
        ''' </summary>
        Public Sub DrawObject(ByVal geo As GeometryBase, ByVal layerType As String, ByVal color As Color)
            AddPreviewObject(geo, layerType, color)
        End Sub
    End Class
End Module
