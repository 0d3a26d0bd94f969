''' <summary>
''' Read and GetBrep both return BLSNoTop, the variant of the BLS member that LastBrepReaderD reads.
''' </summary>
Friend NotInheritable Class LastBrepReaderE
    Friend Shared Function Read(ByVal l As Last) As Rhino.Geometry.Brep
        Return l.BLSNoTop
    End Function
    Friend Shared Function GetBrep(ByVal l As Last) As Rhino.Geometry.Brep
        Return l.BLSNoTop
    End Function
End Class
