''' <summary>
''' Passes the document to the Last's CreateTopDimensions method and returns nothing.
''' </summary>
Friend NotInheritable Class GroupUpgrader
    Friend Shared Sub lineout_scale(o As Last, doc As Rhino.RhinoDoc)
        o.CreateTopDimensions(doc)
    End Sub
End Class
