Friend NotInheritable Class acw
    ''' <summary>
    ''' Returns the CHJoinedID Guid stored on the given Last object.
    ''' </summary>
    Friend Shared Function vck(o As Last) As Guid
        Return o.CHJoinedID
    End Function
End Class
