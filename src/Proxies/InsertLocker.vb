''' <summary>
''' Calls the insert's CheckObjectProperties with the document and the check flag, then returns its
''' Boolean result.
''' </summary>
Friend NotInheritable Class InsertLocker
    Friend Shared Function Apply(o As Insert, doc As Rhino.RhinoDoc, check As Boolean) As Boolean
        Return o.CheckObjectProperties(doc, check)
    End Function
End Class
