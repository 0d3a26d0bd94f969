''' <summary>
''' lineout_scale passes the document to the Last's ApplyLinearDimensions and does nothing else.
''' </summary>
Friend NotInheritable Class ExtentsUpgrader
    Friend Shared Sub lineout_scale(o As Last, doc As Rhino.RhinoDoc)
        o.ApplyLinearDimensions(doc)
    End Sub
End Class
