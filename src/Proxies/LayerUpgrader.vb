''' <summary>
''' lineout_scale does nothing except call CreateDrawing on the Last for doc.
''' </summary>
Friend NotInheritable Class LayerUpgrader
    Friend Shared Sub lineout_scale(o As Last, doc As Rhino.RhinoDoc)
        o.CreateDrawing(doc)
    End Sub
End Class
