''' <summary>
''' Assigns the given Boolean to the insert's Positioned property.
''' </summary>
Friend NotInheritable Class InsertModelFiller
    Friend Shared Sub Fill(o As Insert, value As Boolean)
        o.Positioned = value
    End Sub
End Class
