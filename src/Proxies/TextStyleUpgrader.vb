''' <summary>
''' lineout_scale only runs ApplySecondaryEdits on a Last against the given document.
''' </summary>
Friend NotInheritable Class TextStyleUpgrader
    Friend Shared Sub lineout_scale(o As Last, doc As Rhino.RhinoDoc)
        o.ApplySecondaryEdits(doc)
    End Sub
End Class
