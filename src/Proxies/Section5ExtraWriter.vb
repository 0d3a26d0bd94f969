''' <summary>
''' Writes two Last allowances; Section5ExtraWriter1 sets AllowanceInstepGirthFeatherEdge.
''' </summary>
Friend NotInheritable Class Section5ExtraWriter1
    Friend Shared Sub Write(o As Last, value As Double)
        o.AllowanceInstepGirthFeatherEdge = value
    End Sub
End Class
''' <summary>
''' Sets AllowanceInstepGirthFillup, which Section5ExtraReader2 reads back.
''' </summary>
Friend NotInheritable Class Section5ExtraWriter2
    Friend Shared Sub Write(o As Last, value As Double)
        o.AllowanceInstepGirthFillup = value
    End Sub
End Class
