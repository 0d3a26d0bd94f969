''' <summary>
''' Returns the Insert's A2CSID Guid as a copied value.
''' </summary>
Friend NotInheritable Class otb
    Friend Shared Function ayhv(o As Insert) As Guid
        Return o.A2CSID
    End Function
End Class
