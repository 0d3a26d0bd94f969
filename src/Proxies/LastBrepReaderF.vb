''' <summary>
''' GetBrep returns the BLT Brep; unlike readers A to E, it has no Read alias.
''' </summary>
Friend NotInheritable Class LastBrepReaderF
    Friend Shared Function GetBrep(l As Last) As Rhino.Geometry.Brep
        Return l.BLT
    End Function
End Class
