Friend NotInheritable Class acq
    ''' <summary>
    ''' Returns the CHmID Guid stored on the given Last object.
    ''' </summary>
    Friend Shared Function vby(o As Last) As Guid
        Return o.CHmID
    End Function
End Class
