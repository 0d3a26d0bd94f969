''' <summary>
''' Sets a height: on a Form its Height, on a document its active view's height while keeping that
''' view's current width; the overload is chosen by argument type.
''' </summary>
Friend NotInheritable Class DocumentAccessor
    Friend Shared Sub SetValue(f As Form, value As Integer)
        f.Height = value
    End Sub
    Friend Shared Sub SetValue(doc As Rhino.RhinoDoc, value As Integer)
        doc.Views.ActiveView.Size = New System.Drawing.Size(doc.Views.ActiveView.Size.Width, value)
    End Sub
End Class
