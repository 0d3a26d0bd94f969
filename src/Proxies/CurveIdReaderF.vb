''' <summary>
''' Returns the CDpID identifier stored on the given last.
''' </summary>
Friend NotInheritable Class CurveIdReaderF
    Friend Shared Function GetId(o As Last) As Guid
        Return o.CDpID
    End Function
End Class
