''' <summary>
''' With a document, Load returns what ApplyObjectFlags yields; without one, it returns o.Clone().
''' </summary>
Friend NotInheritable Class LastLoader
    Friend Shared Function Load(o As Last, doc As Rhino.RhinoDoc) As Object
        Return o.ApplyObjectFlags(doc)
    End Function
    Friend Shared Function Load(o As Last) As Last
        Return o.Clone()
    End Function
End Class
