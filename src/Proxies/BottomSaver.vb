Friend NotInheritable Class BottomSaver
    ''' <summary>
    ''' Runs ProcessCommit on the document and returns its Boolean result.
    ''' </summary>
    Friend Shared Function Save(o As Bottom, doc As Rhino.RhinoDoc) As Boolean
        Return o.ProcessCommit(doc)
    End Function
End Class
