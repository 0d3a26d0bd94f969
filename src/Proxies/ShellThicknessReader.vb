Friend NotInheritable Class ShellThicknessReader
    Friend Shared Function GetValue(o As Insert) As Double
        Return o.ShellThickness
    End Function
End Class
