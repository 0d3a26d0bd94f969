''' <summary>
''' Returns WaistGirth, the same property LastValueReader07 reads.
''' </summary>
Friend NotInheritable Class LastReaderP
    Friend Shared Function GetValue(o As Last) As Double
        Return o.WaistGirth
    End Function
End Class
