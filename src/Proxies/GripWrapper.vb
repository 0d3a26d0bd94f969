''' <summary>
''' Returns the Rhino object behind an object reference through its Object method.
''' </summary>
Friend NotInheritable Class GripWrapper
    Friend Shared Function GetObject(objref As Rhino.DocObjects.ObjRef) As Rhino.DocObjects.RhinoObject
        Return objref.Object()
    End Function
End Class
