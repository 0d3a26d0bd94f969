''' <summary>
''' Returns the Insert's A3CSID Guid straight from the property.
''' </summary>
Friend NotInheritable Class otc
    Friend Shared Function ayhx(o As Insert) As Guid
        Return o.A3CSID
    End Function
End Class
