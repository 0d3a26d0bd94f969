''' <summary>
''' Returns AllowanceHeelWidthSpace, the same property LastValueReader09 reads.
''' </summary>
Friend NotInheritable Class LastReaderC
    Friend Shared Function GetValue(o As Last) As Double
        Return o.AllowanceHeelWidthSpace
    End Function
End Class
