''' <summary>
''' Sets the SecondM2MItterations count in DocumentSettings, which BigToeHeightReader reads back.
''' </summary>
Friend NotInheritable Class BigToeHeightWriter
    Friend Shared Sub Write(s As DocumentSettings, value As Integer)
        s.SecondM2MItterations = value
    End Sub
End Class
