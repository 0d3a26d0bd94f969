''' <summary>
''' Remove only calls SetDefaultLastToeStyleParameters on the given Last.
''' </summary>
Friend NotInheritable Class EntityRemover
    Friend Shared Sub Remove(o As Last)
        o.SetDefaultLastToeStyleParameters()
    End Sub
End Class
