''' <summary>
''' Returns AllowanceLengthAnteriorSpace, the same property LastValueReader13 reads.
''' </summary>
Friend NotInheritable Class LastReaderN
    Friend Shared Function GetValue(o As Last) As Double
        Return o.AllowanceLengthAnteriorSpace
    End Function
End Class
