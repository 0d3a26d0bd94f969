Friend NotInheritable Class BottomEdgeRebuilder
    ''' <summary>
    ''' Passes the Bottom, document and cancel flag to CommitObject and returns its Boolean;
    ''' BottomRefresher.Refresh makes the same call.
    ''' </summary>
    Friend Shared Function Invoke(o As Bottom, doc As Rhino.RhinoDoc, cancel As Boolean) As Boolean
        Return o.CommitObject(doc, cancel)
    End Function
End Class
