''' <summary>
''' Returns the CLblID identifier stored on the given last.
''' </summary>
Friend NotInheritable Class CurveIdReaderC
    Friend Shared Function GetId(o As Last) As Guid
        Return o.CLblID
    End Function
End Class
