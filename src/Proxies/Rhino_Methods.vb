''' <summary>
''' Wraps Rhino's single-object picker so that callers can prompt for one object.
''' </summary>
Friend NotInheritable Class Rhino_Methods
    Friend NotInheritable Class Operations
        ''' <summary>
        ''' Returns Rhino's command result and passes the picked reference back through objRef;
        ''' filter limits which object types can be picked.
        ''' </summary>
        Friend Shared Function SelectOneCurve(ByVal prompt As String, ByVal acceptNothing As Boolean, ByVal filter As Rhino.DocObjects.ObjectType, ByRef objRef As Rhino.DocObjects.ObjRef) As Rhino.Commands.Result
            Return Rhino.Input.RhinoGet.GetOneObject(prompt, acceptNothing, filter, objRef)
        End Function
    End Class
End Class
