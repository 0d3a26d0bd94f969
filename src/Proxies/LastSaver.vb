''' <summary>
''' Returns the Boolean that ApplyLayerSettings reports for the given document.
''' </summary>
Friend NotInheritable Class LastSaver
    Friend Shared Function Save(o As Last, doc As Rhino.RhinoDoc) As Boolean
        Return o.ApplyLayerSettings(doc)
    End Function
End Class
