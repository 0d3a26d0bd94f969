''' <summary>
''' Returns the Brep held in the BLI property of a Last, without changing the Last.
''' </summary>
Friend NotInheritable Class ArchLayerReader
    Friend Shared Function GetLayer(o As Last) As Rhino.Geometry.Brep
        Return o.BLI
    End Function
End Class
