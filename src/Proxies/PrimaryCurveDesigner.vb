''' <summary>
''' Calls DesignBodyForBottoms on the Bottom with the document and returns its Boolean result.
''' </summary>
Friend NotInheritable Class PrimaryCurveDesigner
    Friend Shared Function Invoke(b As Bottom, doc As Rhino.RhinoDoc) As Boolean
        Return b.DesignBodyForBottoms(doc)
    End Function
End Class
