''' <summary>
''' ViewRefresher2 saves the document and returns Save's result. ViewRefresher redraws every view of
''' either the active document or the plug-in's own document.
''' </summary>
Friend NotInheritable Class ViewRefresher2
    Friend Shared Function SaveDoc(ByVal doc As Rhino.RhinoDoc) As Boolean
        Return doc.Save()
    End Function
End Class
Friend NotInheritable Class ViewRefresher
    Friend Shared Sub Refresh()
        Rhino.RhinoDoc.ActiveDoc.Views.Redraw()
    End Sub
    Friend Shared Sub Refresh(ByVal p As BrariRex.BrariRexPlugIn)
        p.Doc.Views.Redraw()
    End Sub
End Class
