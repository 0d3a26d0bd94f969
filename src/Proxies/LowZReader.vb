''' <summary>
''' Returns the Integer M2MItterations setting, which is the value LowZWriter stores.
''' </summary>
Friend NotInheritable Class LowZReader
    Friend Shared Function Read(s As DocumentSettings) As Integer
        Return s.M2MItterations
    End Function
End Class
