''' <summary>
''' Returns the Last's SubDScripted flag without changing it.
''' </summary>
Friend NotInheritable Class SubDOverride
    Friend Shared Function IsSet(ByVal l As Last) As Boolean
        Return l.SubDScripted
    End Function
End Class
