''' <summary>
''' Clear only calls BuildPrimaryGeometry(doc) on the Last, passing the document through.
''' </summary>
Friend NotInheritable Class LastCleaner
    Friend Shared Sub Clear(o As Last, doc As Rhino.RhinoDoc)
        o.BuildPrimaryGeometry(doc)
    End Sub
End Class
