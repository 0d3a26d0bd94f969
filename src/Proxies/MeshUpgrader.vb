''' <summary>
''' Calls BuildGeometry2 on the given Last and passes the Rhino document through.
''' </summary>
Friend NotInheritable Class MeshUpgrader
    Friend Shared Sub lineout_scale(o As Last, doc As Rhino.RhinoDoc)
        o.BuildGeometry2(doc)
    End Sub
End Class
