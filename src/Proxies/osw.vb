''' <summary>
''' Returns the Insert's TopEdgeID Guid straight from the property.
''' </summary>
Friend NotInheritable Class osw
    Friend Shared Function ayhl(o As Insert) As Guid
        Return o.TopEdgeID
    End Function
End Class
