Friend NotInheritable Class aci
    ''' <summary>
    ''' Returns the CLHGID Guid stored on the given Last object.
    ''' </summary>
    Friend Shared Function vbi(o As Last) As Guid
        Return o.CLHGID
    End Function
End Class
