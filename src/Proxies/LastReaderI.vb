''' <summary>
''' Returns AllowanceInstepGirthFeatherEdge, the same property LastValueReader20 reads.
''' </summary>
Friend NotInheritable Class LastReaderI
    Friend Shared Function GetValue(o As Last) As Double
        Return o.AllowanceInstepGirthFeatherEdge
    End Function
End Class
