''' <summary>
''' Write stores the value in DataToMorph, which DefaultsNameReader.Read returns.
''' </summary>
Friend NotInheritable Class DefaultsNameWriter
    Friend Shared Sub Write(s As DocumentSettings, value As String)
        s.DataToMorph = value
    End Sub
End Class
