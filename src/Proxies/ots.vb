''' <summary>
''' Returns the Guid in the given Bottom's ScalpEndEdgeID property.
''' </summary>
Friend NotInheritable Class ots
    Friend Shared Function ayjd(o As Bottom) As Guid
        Return o.ScalpEndEdgeID
    End Function
End Class
