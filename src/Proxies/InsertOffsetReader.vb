Friend NotInheritable Class InsertOffsetReader
    Friend Shared Function GetOffset(o As Insert) As Double
        Return o.ShellThickness
    End Function
End Class
