''' <summary>
''' Returns the CLbID identifier stored on the given last.
''' </summary>
Friend NotInheritable Class CurveIdReaderA
    Friend Shared Function GetId(o As Last) As Guid
        Return o.CLbID
    End Function
End Class
