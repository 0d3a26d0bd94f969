''' <summary>
''' Returns LongHeelGirth, while ResultReaderD returns the separate ShortHeelGirth.
''' </summary>
Friend NotInheritable Class ResultReaderC
    Friend Shared Function Read(ByVal l As Last) As Double
        Return l.LongHeelGirth
    End Function
End Class
