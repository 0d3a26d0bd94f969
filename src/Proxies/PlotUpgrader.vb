''' <summary>
''' lineout_scale calls the Last's LoadDimensions with the given document.
''' </summary>
Friend NotInheritable Class PlotUpgrader
    Friend Shared Sub lineout_scale(o As Last, doc As Rhino.RhinoDoc)
        o.LoadDimensions(doc)
    End Sub
End Class
