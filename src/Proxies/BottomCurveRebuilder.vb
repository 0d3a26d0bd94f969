''' <summary>
''' Calls DesignCurves on the Bottom with the document and returns its Boolean result.
''' </summary>
Friend NotInheritable Class BottomCurveRebuilder
    Friend Shared Function Invoke(o As Bottom, doc As Rhino.RhinoDoc) As Boolean
        Return o.DesignCurves(doc)
    End Function
End Class
