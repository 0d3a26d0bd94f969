''' <summary>
''' Hide only calls SetDefaultLastGeneralStyleParameters on the given Last.
''' </summary>
Friend NotInheritable Class EntityHider
    Friend Shared Sub Hide(o As Last)
        o.SetDefaultLastGeneralStyleParameters()
    End Sub
End Class
