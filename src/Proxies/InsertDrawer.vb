''' <summary>
''' Calls the insert's Draw method with the given document and returns nothing.
''' </summary>
Friend NotInheritable Class InsertDrawer
    Friend Shared Sub Draw(part As Insert, doc As Rhino.RhinoDoc)
        part.Draw(doc)
    End Sub
End Class
