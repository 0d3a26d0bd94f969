Friend NotInheritable Class BottomFlag5Setter
    ''' <summary>
    ''' Sets the Bottom's PlatformScalp flag; no class in this set reads it back.
    ''' </summary>
    Friend Shared Sub Apply(ByVal b As Bottom, ByVal value As Boolean)
        b.PlatformScalp = value
    End Sub
End Class
