Imports Rhino
Imports Rhino.DocObjects

''' <summary>
''' The document objects a last, insert or bottom has added: those whose ids its Guid properties
''' hold. The edit-curve command draws, highlights, selects, shows and hides a part through them
''' (Last, Insert and Bottom .Members.vb).
''' </summary>
Friend Module PartDocumentObjects
    Friend Function DocumentObjects(part As Object, doc As RhinoDoc) As List(Of RhinoObject)
        Dim found As New List(Of RhinoObject)
        For Each p As Reflection.PropertyInfo In part.GetType().GetProperties()
            If p.PropertyType IsNot GetType(Guid) OrElse p.GetIndexParameters().Length > 0 Then Continue For
            Dim id As Guid = CType(p.GetValue(part), Guid)
            If id = Guid.Empty Then Continue For
            Dim obj As RhinoObject = doc.Objects.Find(id)
            If obj IsNot Nothing AndAlso Not found.Contains(obj) Then found.Add(obj)
        Next
        Return found
    End Function

    ' The objects take the part's current attributes again, so the next redraw shows them as they stand.
    Friend Sub Draw(part As Object, doc As RhinoDoc)
        For Each obj As RhinoObject In DocumentObjects(part, doc)
            obj.CommitChanges()
        Next
    End Sub

    Friend Sub Highlight(part As Object, doc As RhinoDoc)
        For Each obj As RhinoObject In DocumentObjects(part, doc)
            obj.Highlight(True)
        Next
    End Sub

    ' Selects the part's objects; without addToSelection the earlier selection is cleared first.
    Friend Sub SelectObjects(part As Object, doc As RhinoDoc, addToSelection As Boolean)
        If Not addToSelection Then doc.Objects.UnselectAll()
        For Each obj As RhinoObject In DocumentObjects(part, doc)
            doc.Objects.Select(obj.Id, True)
        Next
    End Sub

    Friend Sub SetVisible(objects As IEnumerable(Of RhinoObject), doc As RhinoDoc, visible As Boolean)
        For Each obj As RhinoObject In objects
            If visible Then
                doc.Objects.Show(obj.Id, True)
            Else
                doc.Objects.Hide(obj.Id, True)
            End If
        Next
    End Sub
End Module
