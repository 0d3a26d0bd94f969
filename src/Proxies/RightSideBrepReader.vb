''' <summary>
''' Returns the Last's BLI brep; ScanBrepReader reads the separate BL brep.
''' </summary>
Friend NotInheritable Class RightSideBrepReader
    Friend Shared Function GetSide(o As Last) As Rhino.Geometry.Brep
        Return o.BLI
    End Function
End Class
