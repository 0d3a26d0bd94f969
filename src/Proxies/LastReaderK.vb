''' <summary>
''' Returns AllowanceInstepGirthFillup, the same property LastValueReader17 reads.
''' </summary>
Friend NotInheritable Class LastReaderK
    Friend Shared Function GetValue(o As Last) As Double
        Return o.AllowanceInstepGirthFillup
    End Function
End Class
