Friend NotInheritable Class BottomRegistrar
    ''' <summary>
    ''' Runs BakeObjects on the document and returns its Boolean result.
    ''' </summary>
    Friend Shared Function Register(o As Bottom, doc As Rhino.RhinoDoc) As Boolean
        Return o.BakeObjects(doc)
    End Function
End Class
