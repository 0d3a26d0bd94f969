''' <summary>
''' Returns AllowanceBallWidthPerp, the same property LastValueReader02 reads.
''' </summary>
Friend NotInheritable Class LastReaderO
    Friend Shared Function GetValue(o As Last) As Double
        Return o.AllowanceBallWidthPerp
    End Function
End Class
