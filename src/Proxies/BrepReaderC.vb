''' <summary>
''' Reads BLTrimmedByOrthotic from a Last and returns it. No computation happens here.
''' </summary>
Friend NotInheritable Class BrepReaderC
    Friend Shared Function uzh(o As Last) As Rhino.Geometry.Brep
        Return o.BLTrimmedByOrthotic
    End Function
End Class
