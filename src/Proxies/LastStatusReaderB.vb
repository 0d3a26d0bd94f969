''' <summary>
''' Returns IsBodySeed, the flag LastStatusWriterB sets.
''' </summary>
Friend NotInheritable Class LastStatusReaderB
    Friend Shared Function GetValue(o As Last) As Boolean
        Return o.IsBodySeed
    End Function
End Class
