''' <summary>
''' Returns the Insert's A1CSID Guid as a copied value.
''' </summary>
Friend NotInheritable Class ota
    Friend Shared Function ayht(o As Insert) As Guid
        Return o.A1CSID
    End Function
End Class
