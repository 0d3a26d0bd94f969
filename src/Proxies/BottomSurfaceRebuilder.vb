Friend NotInheritable Class BottomSurfaceRebuilder
    ''' <summary>
    ''' Runs DesignBodyForBottoms on the document and returns its Boolean result.
    ''' </summary>
    Friend Shared Function Invoke(o As Bottom, doc As Rhino.RhinoDoc) As Boolean
        Return o.DesignBodyForBottoms(doc)
    End Function
End Class
