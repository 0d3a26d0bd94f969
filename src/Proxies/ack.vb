Friend NotInheritable Class ack
    ''' <summary>
    ''' Returns the CHmAID Guid stored on the given Last object.
    ''' </summary>
    Friend Shared Function vbm(o As Last) As Guid
        Return o.CHmAID
    End Function
End Class
