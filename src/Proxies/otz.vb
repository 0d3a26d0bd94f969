''' <summary>
''' Returns the Guid in the given Last's BLJoinedWithBottomID property.
''' </summary>
Friend NotInheritable Class otz
    Friend Shared Function ayjr(o As Last) As Guid
        Return o.BLJoinedWithBottomID
    End Function
End Class
