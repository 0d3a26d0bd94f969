''' <summary>
''' SetValue writes Established, the same property that LastFlagWriter.SetFlag writes and
''' LastFlagReader reads.
''' </summary>
Friend NotInheritable Class LastFeatureSetter
    Friend Shared Sub SetValue(o As Last, value As Boolean)
        o.Established = value
    End Sub
End Class
