''' <summary>
''' Groups plug-in and prompt helpers; GetBrariRexLoginID returns the plug-in's LicenceType string.
''' </summary>
Friend NotInheritable Class Util
    Friend Shared Function GetBrariRexLoginID(p As BrariRex.BrariRexPlugIn) As String
        Return p.LicenceType
    End Function
    ''' <summary>
    ''' Prompts for one object of any type; if no object comes back, picked stays Nothing and
    ''' Guid.Empty is returned.
    ''' </summary>
    Friend Shared Function AddCommandLineString(doc As Rhino.RhinoDoc, prompt As String) As Guid
        Dim picked As Rhino.DocObjects.ObjRef = Nothing
        Rhino.Input.RhinoGet.GetOneObject(prompt, False, Rhino.DocObjects.ObjectType.AnyObject, picked)
        Return If(picked Is Nothing, Guid.Empty, picked.ObjectId)
    End Function
    ''' <summary>
    ''' Prompts for a number, with value holding the default going in and the typed number coming
    ''' out.
    ''' </summary>
    Friend Shared Function GetValue(prompt As String, acceptNothing As Boolean, ByRef value As Double) As Rhino.Commands.Result
        Return Rhino.Input.RhinoGet.GetNumber(prompt, acceptNothing, value)
    End Function
    ''' <summary>
    ''' Formats with the invariant culture, so 2.5 always gives "2.5".
    ''' </summary>
    Friend Shared Function ReturnMMinString(value As Double) As String
        Return value.ToString(System.Globalization.CultureInfo.InvariantCulture)
    End Function
End Class
