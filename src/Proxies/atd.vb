Friend NotInheritable Class atd
    ''' <summary>
    ''' Returns the BLIAID Guid stored on the given Last object.
    ''' </summary>
    Friend Shared Function wis(o As Last) As Guid
        Return o.BLIAID
    End Function
End Class
