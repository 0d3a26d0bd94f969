''' <summary>
''' Read and GetBrep both return BLNoTopOrBottom, so either can be called; neither builds or checks
''' the Brep.
''' </summary>
Friend NotInheritable Class LastBrepReaderA
    Friend Shared Function Read(ByVal l As Last) As Rhino.Geometry.Brep
        Return l.BLNoTopOrBottom
    End Function
    Friend Shared Function GetBrep(ByVal l As Last) As Rhino.Geometry.Brep
        Return l.BLNoTopOrBottom
    End Function
End Class
