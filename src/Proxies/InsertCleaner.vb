''' <summary>
''' Calls the insert's BuildGeometry with the document and returns its Boolean result unchanged.
''' </summary>
Friend NotInheritable Class InsertCleaner
    Friend Shared Function Clear(o As Insert, doc As Rhino.RhinoDoc) As Boolean
        Return o.BuildGeometry(doc)
    End Function
End Class
