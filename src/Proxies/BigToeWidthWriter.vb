''' <summary>
''' Sets the SecondP2PItterations count in DocumentSettings, which BigToeWidthReader reads back.
''' </summary>
Friend NotInheritable Class BigToeWidthWriter
    Friend Shared Sub Write(s As DocumentSettings, value As Integer)
        s.SecondP2PItterations = value
    End Sub
End Class
