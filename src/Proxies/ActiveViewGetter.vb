''' <summary>
''' GetActiveView and Get both return the ActiveView of the view table passed in, so the table must
''' not be Nothing or the property read fails.
''' </summary>
Friend NotInheritable Class ActiveViewGetter
    Friend Shared Function GetActiveView(views As Rhino.DocObjects.Tables.ViewTable) As Rhino.Display.RhinoView
        Return views.ActiveView
    End Function
    Friend Shared Function [Get](views As Rhino.DocObjects.Tables.ViewTable) As Rhino.Display.RhinoView
        Return views.ActiveView
    End Function
End Class
