''' <summary>
''' Returns the Insert's MlCSID Guid straight from the property.
''' </summary>
Friend NotInheritable Class otd
    Friend Shared Function ayhz(o As Insert) As Guid
        Return o.MlCSID
    End Function
End Class
