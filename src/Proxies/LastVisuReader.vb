''' <summary>
''' Calls ApplyObjectFlags on the Last for doc and returns its result.
''' </summary>
Friend NotInheritable Class LastVisuReader
    Friend Shared Function GetVisu(o As Last, doc As Rhino.RhinoDoc) As Object
        Return o.ApplyObjectFlags(doc)
    End Function
End Class
