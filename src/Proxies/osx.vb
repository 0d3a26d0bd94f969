''' <summary>
''' Returns the Insert's HProfileCSID Guid straight from the property.
''' </summary>
Friend NotInheritable Class osx
    Friend Shared Function ayhn(o As Insert) As Guid
        Return o.HProfileCSID
    End Function
End Class
