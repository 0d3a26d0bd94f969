''' <summary>
''' Returns ShortHeelGirth, while ResultReaderC reads LongHeelGirth from the same Last.
''' </summary>
Friend NotInheritable Class ResultReaderD
    Friend Shared Function Read(ByVal l As Last) As Double
        Return l.ShortHeelGirth
    End Function
End Class
