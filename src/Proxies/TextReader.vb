''' <summary>
''' Both methods return the assembly's Location, the file path from which it was loaded.
''' </summary>
Friend NotInheritable Class TextReader
    Friend Shared Function GetText(a As System.Reflection.Assembly) As String
        Return a.Location
    End Function
    Friend Shared Function Read(ByVal a As System.Reflection.Assembly) As String
        Return a.Location
    End Function
End Class
