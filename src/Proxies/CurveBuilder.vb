Friend NotInheritable Class CurveBuilder
    Friend Shared Sub SetLayerVisibility(doc As Rhino.RhinoDoc, lastVisible As Boolean, lastSurfacesVisible As Boolean, lastCurvesVisible As Boolean, lastDimensionsVisible As Boolean, lastDimensionLinesVisible As Boolean, insertVisible As Boolean, insertSurfacesVisible As Boolean, insertCurvesVisible As Boolean, insertDimensionsVisible As Boolean, insertDimensionLinesVisible As Boolean)
        BrariRex.MakeOrthoticModule.SetLayerVisibility(doc, lastVisible, lastSurfacesVisible, lastCurvesVisible, lastDimensionsVisible, lastDimensionLinesVisible, insertVisible, insertSurfacesVisible, insertCurvesVisible, insertDimensionsVisible, insertDimensionLinesVisible)
    End Sub
    Friend Shared Function Build(doc As Rhino.RhinoDoc, reuseSettings As Boolean, rebuildLast As Boolean, rebuildFlange As Boolean, rebuildInsert As Boolean, rebuildInsertSide As Boolean, rebuildBottom As Boolean, rebuildBottomEdge As Boolean, keepFlange As Boolean, keepValues As Boolean, insertOption As Boolean) As Boolean
        Return MainForm.RunBrariRexBuild(doc, reuseSettings, rebuildLast, rebuildFlange, rebuildInsert, rebuildInsertSide, rebuildBottom, rebuildBottomEdge, keepFlange, keepValues, insertOption)
    End Function
    Friend Shared Function Invoke(doc As Rhino.RhinoDoc, reuseSettings As Boolean, rebuildLast As Boolean, rebuildFlange As Boolean, rebuildInsert As Boolean, rebuildInsertSide As Boolean, rebuildBottom As Boolean, rebuildBottomEdge As Boolean, keepFlange As Boolean, keepValues As Boolean, insertOption As Boolean) As Boolean
        Return MainForm.RunBrariRexBuild(doc, reuseSettings, rebuildLast, rebuildFlange, rebuildInsert, rebuildInsertSide, rebuildBottom, rebuildBottomEdge, keepFlange, keepValues, insertOption)
    End Function
End Class
