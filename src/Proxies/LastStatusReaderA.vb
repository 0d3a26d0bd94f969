''' <summary>
''' Returns IsToeSeed, the flag LastStatusWriterA sets.
''' </summary>
Friend NotInheritable Class LastStatusReaderA
    Friend Shared Function GetValue(o As Last) As Boolean
        Return o.IsToeSeed
    End Function
End Class
