''' <summary>
''' Create returns the settings' LastAttributes value, typed as Object.
''' </summary>
Friend NotInheritable Class DefaultAttributeSource
    Friend Shared Function Create(ByVal s As DocumentSettings) As Object
        Return s.LastAttributes
    End Function
End Class
