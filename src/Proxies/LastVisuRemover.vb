''' <summary>
''' DeleteInsertVisu does nothing except call BuildSecondaryGeometry on the Last for doc.
''' </summary>
Friend NotInheritable Class LastVisuRemover
    Friend Shared Sub DeleteInsertVisu(o As Last, doc As Rhino.RhinoDoc)
        o.BuildSecondaryGeometry(doc)
    End Sub
End Class
