Friend NotInheritable Class abe
    ''' <summary>
    ''' Returns the BLID Guid stored on the given Last object.
    ''' </summary>
    Friend Shared Function uyz(o As Last) As Guid
        Return o.BLID
    End Function
End Class
