''' <summary>
''' Returns the Insert's TCSID Guid as a copied value.
''' </summary>
Friend NotInheritable Class otf
    Friend Shared Function ayid(o As Insert) As Guid
        Return o.TCSID
    End Function
End Class
