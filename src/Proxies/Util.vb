Friend NotInheritable Class Util
    Friend Shared Function GetBrariRexLoginID(p As BrariRex.BrariRexPlugIn) As String
        Return p.LicenceType
    End Function
    Friend Shared Function AddCommandLineString(doc As Rhino.RhinoDoc, prompt As String) As Guid
        Dim picked As Rhino.DocObjects.ObjRef = Nothing
        Rhino.Input.RhinoGet.GetOneObject(prompt, False, Rhino.DocObjects.ObjectType.AnyObject, picked)
        Return If(picked Is Nothing, Guid.Empty, picked.ObjectId)
    End Function
End Class
