''' <summary>
''' Returns the CLbmID identifier stored on the given last.
''' </summary>
Friend NotInheritable Class CurveIdReaderB
    Friend Shared Function GetId(o As Last) As Guid
        Return o.CLbmID
    End Function
End Class
