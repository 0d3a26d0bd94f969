Friend NotInheritable Class DocumentTolerancesChecker
    Friend Shared Function Check(doc As Rhino.RhinoDoc) As Boolean
        Return doc.Views.ActiveView.ActiveViewport.IsParallelProjection
    End Function
End Class
