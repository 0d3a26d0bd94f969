''' <summary>
''' Sets AllowanceInstepGirth, separate from its Sock, Space and FeatherEdge variants.
''' </summary>
Friend NotInheritable Class LastWriterQ
    Friend Shared Sub SetValue(o As Last, value As Double)
        o.AllowanceInstepGirth = value
    End Sub
End Class
