''' <summary>
''' Returns the Last's BLV Brep, unchanged.
''' </summary>
Friend NotInheritable Class LeftSideBrepReader
    Friend Shared Function GetSide(o As Last) As Rhino.Geometry.Brep
        Return o.BLV
    End Function
End Class
