''' <summary>
''' Asks the given Last to create its dimensions in the supplied Rhino document.
''' </summary>
Friend NotInheritable Class DimensionUpgrader
    Friend Shared Sub lineout_scale(o As Last, doc As Rhino.RhinoDoc)
        o.CreateDimensions(doc)
    End Sub
End Class
