''' <summary>
''' Returns the Boolean from Bottom.CommitObject, passing on the document and the cancel flag
''' unchanged.
''' </summary>
Friend NotInheritable Class BottomCommitter
    Friend Shared Function Commit(o As Bottom, doc As Rhino.RhinoDoc, cancel As Boolean) As Boolean
        Return o.CommitObject(doc, cancel)
    End Function
End Class
