''' <summary>
''' ObjectPicker3 hands the document, prompt and filter to BrepOperations.PickObjectId and returns
''' the Guid it gives back. In ObjectPicker, wda, SelectObject and Pick each run
''' RhinoGet.GetOneObject, which asks the user for one object of the filtered type. Only a Success
''' result guarantees that objref points at the chosen object. Cancel comes back when the user
''' presses Escape, and Nothing comes back on Enter only when acceptNothing is True. ObjectPicker2's
''' PickPoint, wig and GetPoint each run RhinoGet.GetPointOnMesh on the mesh whose id is given. They
''' return the point through the ByRef argument, and it is meaningful only when the result is
''' Success.
''' </summary>
Friend NotInheritable Class ObjectPicker3
    Friend Shared Function PickObject(ByVal doc As Rhino.RhinoDoc, ByVal prompt As String, ByVal filter As Rhino.DocObjects.ObjectType) As Guid
        Return BrepOperations.PickObjectId(doc, prompt, filter)
    End Function
End Class
Friend NotInheritable Class ObjectPicker
    Friend Shared Function wda(prompt As String, acceptNothing As Boolean, filter As Rhino.DocObjects.ObjectType, ByRef objref As Rhino.DocObjects.ObjRef) As Rhino.Commands.Result
        Return Rhino.Input.RhinoGet.GetOneObject(prompt, acceptNothing, filter, objref)
    End Function
    Friend Shared Function SelectObject(prompt As String, acceptNothing As Boolean, filter As Rhino.DocObjects.ObjectType, ByRef objref As Rhino.DocObjects.ObjRef) As Rhino.Commands.Result
        Return Rhino.Input.RhinoGet.GetOneObject(prompt, acceptNothing, filter, objref)
    End Function
    Friend Shared Function Pick(prompt As String, acceptNothing As Boolean, filter As Rhino.DocObjects.ObjectType, ByRef objref As Rhino.DocObjects.ObjRef) As Rhino.Commands.Result
        Return Rhino.Input.RhinoGet.GetOneObject(prompt, acceptNothing, filter, objref)
    End Function
End Class
Friend NotInheritable Class ObjectPicker2
    Friend Shared Function PickPoint(doc As Rhino.RhinoDoc, meshObjectId As Guid, prompt As String, acceptNothing As Boolean, ByRef point As Rhino.Geometry.Point3d) As Rhino.Commands.Result
        Return Rhino.Input.RhinoGet.GetPointOnMesh(meshObjectId, prompt, acceptNothing, point)
    End Function
    Friend Shared Function wig(doc As Rhino.RhinoDoc, meshObjectId As Guid, prompt As String, acceptNothing As Boolean, ByRef point As Rhino.Geometry.Point3d) As Rhino.Commands.Result
        Return Rhino.Input.RhinoGet.GetPointOnMesh(meshObjectId, prompt, acceptNothing, point)
    End Function
    Friend Shared Function GetPoint(doc As Rhino.RhinoDoc, meshObjectId As Guid, prompt As String, acceptNothing As Boolean, ByRef point As Rhino.Geometry.Point3d) As Rhino.Commands.Result
        Return Rhino.Input.RhinoGet.GetPointOnMesh(meshObjectId, prompt, acceptNothing, point)
    End Function
End Class
