Friend NotInheritable Class LastValueSetter
    Friend Shared Sub SetValue(o As Last, value As Double)
        o.QuadMeshCount = CInt(value)
    End Sub
End Class
