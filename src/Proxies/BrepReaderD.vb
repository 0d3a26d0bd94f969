''' <summary>
''' Reads BLIATrimmedByOrthotic from a Last and returns it as a Brep.
''' </summary>
Friend NotInheritable Class BrepReaderD
    Friend Shared Function uzj(o As Last) As Rhino.Geometry.Brep
        Return o.BLIATrimmedByOrthotic
    End Function
End Class
