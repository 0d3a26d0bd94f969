Friend NotInheritable Class ViewUpdater
    Friend Shared Sub SetState(p As BrariRex.BrariRexPlugIn, value As Boolean)
        p.IsRefreshing = value
    End Sub
End Class
