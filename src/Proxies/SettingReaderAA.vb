''' <summary>
''' Reads the UseDiagonalBallLine Boolean flag from the given Insert object.
''' </summary>
Friend NotInheritable Class SettingReaderAA
    Friend Shared Function Read(ByVal s As Insert) As Boolean
        Return s.UseDiagonalBallLine
    End Function
End Class
