''' <summary>
''' Returns the CLtID identifier stored on the given last.
''' </summary>
Friend NotInheritable Class CurveIdReaderE
    Friend Shared Function GetId(o As Last) As Guid
        Return o.CLtID
    End Function
End Class
