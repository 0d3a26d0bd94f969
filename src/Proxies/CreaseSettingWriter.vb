''' <summary>
''' Stores value into EdgesConstrained of DocumentSettings; CreaseSetting reads it back.
''' </summary>
Friend NotInheritable Class CreaseSettingWriter
    Friend Shared Sub Invoke(s As DocumentSettings, value As Boolean)
        s.EdgesConstrained = value
    End Sub
End Class
