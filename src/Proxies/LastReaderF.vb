''' <summary>
''' Returns AllowanceBallGirthFeatherEdge, the same property LastValueReader16 reads.
''' </summary>
Friend NotInheritable Class LastReaderF
    Friend Shared Function GetValue(o As Last) As Double
        Return o.AllowanceBallGirthFeatherEdge
    End Function
End Class
