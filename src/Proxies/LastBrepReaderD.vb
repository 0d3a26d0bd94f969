''' <summary>
''' Read and GetBrep are identical, each returning the Last's BLS Brep as stored.
''' </summary>
Friend NotInheritable Class LastBrepReaderD
    Friend Shared Function Read(ByVal l As Last) As Rhino.Geometry.Brep
        Return l.BLS
    End Function
    Friend Shared Function GetBrep(ByVal l As Last) As Rhino.Geometry.Brep
        Return l.BLS
    End Function
End Class
