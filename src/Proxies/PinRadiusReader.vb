''' <summary>
''' Reads a Last's MovingScrewHoleRadius; wtq is the class's only member.
''' </summary>
Friend NotInheritable Class PinRadiusReader
    Friend Shared Function wtq(o As Last) As Double
        Return o.MovingScrewHoleRadius
    End Function
End Class
