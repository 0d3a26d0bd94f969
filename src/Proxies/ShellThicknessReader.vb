Friend NotInheritable Class ShellThicknessReader
    Friend Shared Function wuk(o As Last) As Double
        Return o.MovingScrewHoleSetBack
    End Function
End Class
