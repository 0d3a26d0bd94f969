Friend NotInheritable Class acm
    ''' <summary>
    ''' Returns the CHmExtensionID Guid stored on the given Last object.
    ''' </summary>
    Friend Shared Function vbq(o As Last) As Guid
        Return o.CHmExtensionID
    End Function
End Class
