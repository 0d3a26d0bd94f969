Imports Rhino
Imports Rhino.DocObjects
Imports Rhino.Geometry

Namespace BrariRex
    ''' <summary>Functions the orthotic's build (MakeOrthotic) and the vacuum form call and that no file declares.</summary>
    Friend Module MakeOrthoticModule
        ' The ten flags show or hide, in their declaration order, the document settings' layers of
        ' the last (itself, surfaces, curves, dimensions, dimension lines) and of the insert (the
        ' same five); a layer not yet made is left alone. The views are redrawn once.
        Friend Sub SetLayerVisibility(doc As RhinoDoc, lastVisible As Boolean, lastSurfacesVisible As Boolean, lastCurvesVisible As Boolean,
                                      lastDimensionsVisible As Boolean, lastDimensionLinesVisible As Boolean, insertVisible As Boolean,
                                      insertSurfacesVisible As Boolean, insertCurvesVisible As Boolean, insertDimensionsVisible As Boolean,
                                      insertDimensionLinesVisible As Boolean)
            Dim settings As DocumentSettings = BrariRexPlugIn.Instance.CurrentDocumentSettings
            If settings Is Nothing Then Exit Sub
            Dim layers As Layer() = {settings.LayerLast, settings.LayerLastSurfaces, settings.LayerLastCurves, settings.LayerLastDimensions, settings.LayerLastDimensionLines,
                                     settings.LayerInsert, settings.LayerInsertSurfaces, settings.LayerInsertCurves, settings.LayerInsertDimensions, settings.LayerInsertDimensionLines}
            Dim visible As Boolean() = {lastVisible, lastSurfacesVisible, lastCurvesVisible, lastDimensionsVisible, lastDimensionLinesVisible,
                                        insertVisible, insertSurfacesVisible, insertCurvesVisible, insertDimensionsVisible, insertDimensionLinesVisible}
            For i As Integer = 0 To layers.Length - 1
                If layers(i) IsNot Nothing Then layers(i).IsVisible = visible(i)
            Next
            doc.Views.Redraw()
        End Sub

        ' The union of two solids at the document's tolerance: the first piece, or Nothing when the
        ' union gives none.
        Friend Function UnionBreps(doc As RhinoDoc, first As Brep, second As Brep) As Brep
            Dim pieces As Brep() = Brep.CreateBooleanUnion(New Brep() {first, second}, doc.ModelAbsoluteTolerance)
            If pieces Is Nothing OrElse pieces.Length = 0 Then Return Nothing
            Return pieces(0)
        End Function

        ' The second solid taken from the first at the document's tolerance: the first piece; when
        ' the difference gives none, the first solid itself if so asked, else Nothing.
        Friend Function DifferenceBreps(doc As RhinoDoc, first As Brep, second As Brep, manifoldOnly As Boolean, keepFirstWhenEmpty As Boolean) As Brep
            Dim pieces As Brep() = Brep.CreateBooleanDifference(first, second, doc.ModelAbsoluteTolerance, manifoldOnly)
            If pieces Is Nothing OrElse pieces.Length = 0 Then Return If(keepFirstWhenEmpty, first, Nothing)
            Return pieces(0)
        End Function
    End Module
End Namespace
