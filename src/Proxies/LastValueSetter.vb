Friend NotInheritable Class LastValueSetter
    Friend Shared Sub Apply(ByVal l As Last, ByVal value As Double)
        l.SubDEdgeLength = value
    End Sub
    Friend Shared Sub SetValue(o As Last, value As Double)
        o.QuadMeshCount = CInt(value)
    End Sub
End Class
