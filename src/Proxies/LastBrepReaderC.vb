''' <summary>
''' Read and GetBrep are identical, each returning the Last's BAT Brep as stored.
''' </summary>
Friend NotInheritable Class LastBrepReaderC
    Friend Shared Function Read(ByVal l As Last) As Rhino.Geometry.Brep
        Return l.BAT
    End Function
    Friend Shared Function GetBrep(ByVal l As Last) As Rhino.Geometry.Brep
        Return l.BAT
    End Function
End Class
