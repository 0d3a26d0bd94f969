''' <summary>
''' GetValue reads an Insert's ShellThickness, and Read reads a Last's MovingScrewHoleSetBack, two
''' unrelated Doubles from different objects.
''' </summary>
Friend NotInheritable Class ShellThicknessReader
    Friend Shared Function GetValue(o As Insert) As Double
        Return o.ShellThickness
    End Function
    Friend Shared Function Read(o As Last) As Double
        Return o.MovingScrewHoleSetBack
    End Function
End Class
