''' <summary>
''' Prompts the user to pick several document objects of the filtered types. The wzc and Pick
''' methods make the same call. When acceptNothing is true, an empty selection is accepted. The
''' chosen references come back through the ByRef objrefs array, and the Result reports whether the
''' pick succeeded or was cancelled.
''' </summary>
Friend NotInheritable Class MultiObjectPicker
    Friend Shared Function wzc(prompt As String, acceptNothing As Boolean, filter As Rhino.DocObjects.ObjectType, ByRef objrefs As Rhino.DocObjects.ObjRef()) As Rhino.Commands.Result
        Return Rhino.Input.RhinoGet.GetMultipleObjects(prompt, acceptNothing, filter, objrefs)
    End Function
    Friend Shared Function Pick(prompt As String, acceptNothing As Boolean, filter As Rhino.DocObjects.ObjectType, ByRef objrefs As Rhino.DocObjects.ObjRef()) As Rhino.Commands.Result
        Return Rhino.Input.RhinoGet.GetMultipleObjects(prompt, acceptNothing, filter, objrefs)
    End Function
End Class
