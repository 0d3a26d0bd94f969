''' <summary>
''' Returns AllowanceInstepGirthSpace, the same property LastValueReader19 reads.
''' </summary>
Friend NotInheritable Class LastReaderL
    Friend Shared Function GetValue(o As Last) As Double
        Return o.AllowanceInstepGirthSpace
    End Function
End Class
