Friend NotInheritable Class CurveBuilder
    Friend Shared Sub SetLayerVisibility(doc As Rhino.RhinoDoc, lastVisible As Boolean, lastSurfacesVisible As Boolean, lastCurvesVisible As Boolean, lastDimensionsVisible As Boolean, lastDimensionLinesVisible As Boolean, insertVisible As Boolean, insertSurfacesVisible As Boolean, insertCurvesVisible As Boolean, insertDimensionsVisible As Boolean, insertDimensionLinesVisible As Boolean)
        BrariRex.MakeOrthoticModule.SetLayerVisibility(doc, lastVisible, lastSurfacesVisible, lastCurvesVisible, lastDimensionsVisible, lastDimensionLinesVisible, insertVisible, insertSurfacesVisible, insertCurvesVisible, insertDimensionsVisible, insertDimensionLinesVisible)
    End Sub
End Class
