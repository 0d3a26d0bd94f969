''' <summary>
''' Reads two Last allowances; Section5ExtraReader1 returns AllowanceInstepGirthFeatherEdge.
''' </summary>
Friend NotInheritable Class Section5ExtraReader1
    Friend Shared Function Read(o As Last) As Double
        Return o.AllowanceInstepGirthFeatherEdge
    End Function
End Class
''' <summary>
''' Returns AllowanceInstepGirthFillup, which Section5ExtraWriter2 sets.
''' </summary>
Friend NotInheritable Class Section5ExtraReader2
    Friend Shared Function Read(o As Last) As Double
        Return o.AllowanceInstepGirthFillup
    End Function
End Class
