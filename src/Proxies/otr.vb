''' <summary>
''' Returns the Guid in the given Bottom's HeelBottomEdgeID property.
''' </summary>
Friend NotInheritable Class otr
    Friend Shared Function ayjb(o As Bottom) As Guid
        Return o.HeelBottomEdgeID
    End Function
End Class
