''' <summary>
''' Returns the Guid in the given Insert's SandalBottomEdgeID property.
''' </summary>
Friend NotInheritable Class otn
    Friend Shared Function ayit(o As Insert) As Guid
        Return o.SandalBottomEdgeID
    End Function
End Class
