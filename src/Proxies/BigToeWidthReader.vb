''' <summary>
''' Returns the SecondP2PItterations count from DocumentSettings; BigToeWidthWriter sets it.
''' </summary>
Friend NotInheritable Class BigToeWidthReader
    Friend Shared Function Read(s As DocumentSettings) As Integer
        Return s.SecondP2PItterations
    End Function
End Class
