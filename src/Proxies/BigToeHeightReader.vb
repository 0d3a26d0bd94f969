''' <summary>
''' Returns the SecondM2MItterations count from DocumentSettings; BigToeHeightWriter sets it.
''' </summary>
Friend NotInheritable Class BigToeHeightReader
    Friend Shared Function Read(s As DocumentSettings) As Integer
        Return s.SecondM2MItterations
    End Function
End Class
