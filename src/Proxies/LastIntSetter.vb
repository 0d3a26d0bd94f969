''' <summary>
''' Writes an integer straight into QuadMeshCount with no range check; LastValueGetter reads it
''' back.
''' </summary>
Friend NotInheritable Class LastIntSetter
    Friend Shared Sub SetValue(ByVal l As Last, ByVal value As Integer)
        l.QuadMeshCount = value
    End Sub
End Class
