''' <summary>
''' Read and GetBrep are identical, each returning the Last's BAW Brep as stored.
''' </summary>
Friend NotInheritable Class LastBrepReaderB
    Friend Shared Function Read(ByVal l As Last) As Rhino.Geometry.Brep
        Return l.BAW
    End Function
    Friend Shared Function GetBrep(ByVal l As Last) As Rhino.Geometry.Brep
        Return l.BAW
    End Function
End Class
