''' <summary>
''' Reads RedrawEnabled from the ViewTable passed in, while RedrawToggle writes that flag on the
''' active document instead.
''' </summary>
Friend NotInheritable Class RedrawState
    Friend Shared Function IsEnabled(views As Rhino.DocObjects.Tables.ViewTable) As Boolean
        Return views.RedrawEnabled
    End Function
End Class
