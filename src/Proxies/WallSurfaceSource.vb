''' <summary>
''' Returns the Brep held in the Last's BLSNoTopNoAnkle property.
''' </summary>
Friend NotInheritable Class WallSurfaceSource
    Friend Shared Function GetBrep(o As Last) As Rhino.Geometry.Brep
        Return o.BLSNoTopNoAnkle
    End Function
End Class
