''' <summary>
''' Returns IntendedSockThickness, the same property LastValueReader04 reads.
''' </summary>
Friend NotInheritable Class LastReaderA
    Friend Shared Function GetValue(o As Last) As Double
        Return o.IntendedSockThickness
    End Function
End Class
