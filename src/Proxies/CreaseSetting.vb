''' <summary>
''' Reads the EdgesConstrained flag from DocumentSettings; CreaseSettingWriter writes it.
''' </summary>
Friend NotInheritable Class CreaseSetting
    Friend Shared Function Invoke(s As DocumentSettings) As Boolean
        Return s.EdgesConstrained
    End Function
End Class
