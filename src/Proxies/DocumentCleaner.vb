Friend NotInheritable Class DocumentCleaner
    ' BrariRexPlugIn.DeleteAllSLMLayers stands in BrariRexPlugIn.8.vb, not yet in the build: the
    ' call is late-bound until that file builds.
    Friend Shared Sub DeleteObjects(doc As Rhino.RhinoDoc)
        Dim p As Object = BrariRex.BrariRexPlugIn.Instance
        p.DeleteAllSLMLayers(doc)
    End Sub
End Class
