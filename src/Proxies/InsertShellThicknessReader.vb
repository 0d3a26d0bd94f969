''' <summary>
''' Returns an Insert's ShellThickness, the value InsertSetter09 writes.
''' </summary>
Friend NotInheritable Class InsertShellThicknessReader
    Friend Shared Function GetShellThickness(o As Insert) As Double
        Return o.ShellThickness
    End Function
End Class
