Friend NotInheritable Class DocumentValidator
    Friend Shared Function Validate(doc As Rhino.RhinoDoc) As Boolean
        Return TypeOf doc.Views.ActiveView Is Rhino.Display.RhinoPageView
    End Function
End Class
