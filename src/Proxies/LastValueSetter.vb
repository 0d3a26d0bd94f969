Friend NotInheritable Class LastValueSetter
    Friend Shared Sub Apply(ByVal l As Last, ByVal value As Double)
        l.SubDEdgeLength = value
    End Sub
End Class
