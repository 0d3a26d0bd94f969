Friend NotInheritable Class bfb
    ''' <summary>
    ''' Sets RedrawEnabled on the view table, turning viewport redraws on or off.
    ''' </summary>
    Friend Shared Sub xgo(views As Rhino.DocObjects.Tables.ViewTable, enabled As Boolean)
        views.RedrawEnabled = enabled
    End Sub
End Class
