Friend NotInheritable Class acg
    ''' <summary>
    ''' Returns the CAStID Guid stored on the given Last object.
    ''' </summary>
    Friend Shared Function vbe(o As Last) As Guid
        Return o.CAStID
    End Function
End Class
