''' <summary>
''' ViewUpdater sets the plug-in's IsRefreshing flag, and ViewUpdater2 stores the given Foot as
''' ForefootActive.
''' </summary>
Friend NotInheritable Class ViewUpdater
    Friend Shared Sub SetState(p As BrariRex.BrariRexPlugIn, value As Boolean)
        p.IsRefreshing = value
    End Sub
End Class
Friend NotInheritable Class ViewUpdater2
    Friend Shared Sub twp(p As BrariRex.BrariRexPlugIn, foot As Foot)
        p.ForefootActive = foot
    End Sub
End Class
