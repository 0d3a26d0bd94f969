''' <summary>
''' Returns the Boolean result of Insert.PlaceObjects for the given document.
''' </summary>
Friend NotInheritable Class InsertSaver
    Friend Shared Function Save(o As Insert, doc As Rhino.RhinoDoc) As Boolean
        Return o.PlaceObjects(doc)
    End Function
End Class
