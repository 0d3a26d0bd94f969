Friend NotInheritable Class bfa
    ''' <summary>
    ''' Returns the document's Views table, which bfb uses to switch redraw on or off.
    ''' </summary>
    Friend Shared Function xgm(doc As Rhino.RhinoDoc) As Rhino.DocObjects.Tables.ViewTable
        Return doc.Views
    End Function
End Class
