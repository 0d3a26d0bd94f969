''' <summary>
''' Draw delegates to the part's own Draw, passing the given RhinoDoc.
''' </summary>
Friend NotInheritable Class LastDrawer
    Friend Shared Sub Draw(part As Last, doc As Rhino.RhinoDoc)
        part.Draw(doc)
    End Sub
End Class
