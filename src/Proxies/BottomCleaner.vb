''' <summary>
''' Clear calls BuildPrimaryGeometry on the given Bottom and passes the document along.
''' </summary>
Friend NotInheritable Class BottomCleaner
    Friend Shared Sub Clear(o As Bottom, doc As Rhino.RhinoDoc)
        o.BuildPrimaryGeometry(doc)
    End Sub
End Class
