Friend NotInheritable Class DocumentCheck
    Friend Shared Function Check(doc As Rhino.RhinoDoc) As Boolean
        Return doc.Views.ActiveView.ActiveViewport.IsPerspectiveProjection
    End Function
End Class
