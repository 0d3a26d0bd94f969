''' <summary>
''' SetFlag writes Established, exactly as LastFeatureSetter.SetValue does.
''' </summary>
Friend NotInheritable Class LastFlagWriter
    Friend Shared Sub SetFlag(o As Last, value As Boolean)
        o.Established = value
    End Sub
End Class
