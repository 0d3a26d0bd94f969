Friend NotInheritable Class BottomVisuRemover
    ''' <summary>
    ''' Calls BuildSecondaryGeometry on the Bottom with the given document.
    ''' </summary>
    Friend Shared Sub DeleteInsertVisu(o As Bottom, doc As Rhino.RhinoDoc)
        o.BuildSecondaryGeometry(doc)
    End Sub
End Class
