Friend NotInheritable Class acu
    ''' <summary>
    ''' Returns the CHID Guid stored on the given Last object.
    ''' </summary>
    Friend Shared Function vcg(o As Last) As Guid
        Return o.CHID
    End Function
End Class
