''' <summary>
''' lineout_scale calls ApplyPrimaryEdits on the given Last and passes the document along.
''' </summary>
Friend NotInheritable Class BlockUpgrader
    Friend Shared Sub lineout_scale(o As Last, doc As Rhino.RhinoDoc)
        o.ApplyPrimaryEdits(doc)
    End Sub
End Class
