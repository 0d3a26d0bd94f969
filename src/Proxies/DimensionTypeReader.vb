Friend NotInheritable Class DimensionTypeReader
    Friend Shared Function Read(l As Last) As Double
        Return l.ToeStyleNumber
    End Function
End Class
