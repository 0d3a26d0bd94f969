Friend NotInheritable Class ace
    ''' <summary>
    ''' Returns the CHlAID Guid stored on the given Last object.
    ''' </summary>
    Friend Shared Function vba(o As Last) As Guid
        Return o.CHlAID
    End Function
End Class
