''' <summary>
''' Asks the given last to run CreateDimensions3 against the given document.
''' </summary>
Friend NotInheritable Class ToolpathUpgrader
    Friend Shared Sub lineout_scale(o As Last, doc As Rhino.RhinoDoc)
        o.CreateDimensions3(doc)
    End Sub
End Class
