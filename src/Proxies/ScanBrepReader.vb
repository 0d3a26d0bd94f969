''' <summary>
''' Returns the Last's BL brep; RightSideBrepReader reads BLI instead.
''' </summary>
Friend NotInheritable Class ScanBrepReader
    Friend Shared Function GetBrep(o As Last) As Rhino.Geometry.Brep
        Return o.BL
    End Function
End Class
