''' <summary>
''' Returns AllowanceBallWidthSpace, the same property LastValueReader11 reads.
''' </summary>
Friend NotInheritable Class LastReaderE
    Friend Shared Function GetValue(o As Last) As Double
        Return o.AllowanceBallWidthSpace
    End Function
End Class
