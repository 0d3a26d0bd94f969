''' <summary>
''' lineout_scale only passes the given document to the last's BuildUpperGeometry.
''' </summary>
Friend NotInheritable Class CurveUpgrader
    Friend Shared Sub lineout_scale(o As Last, doc As Rhino.RhinoDoc)
        o.BuildUpperGeometry(doc)
    End Sub
End Class
