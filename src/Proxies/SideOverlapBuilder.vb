''' <summary>
''' Runs Insert.DesignSandalCurves on the given document and returns its Boolean.
''' </summary>
Friend NotInheritable Class SideOverlapBuilder
    Friend Shared Function Build(o As Insert, doc As Rhino.RhinoDoc) As Boolean
        Return o.DesignSandalCurves(doc)
    End Function
End Class
