''' <summary>
''' Returns the Last's BAW Brep; AnkleWallSurfaceSource reads BLSNoTopWithAnkle instead.
''' </summary>
Friend NotInheritable Class AnkleSurfaceSource
    Friend Shared Function GetBrep(o As Last) As Rhino.Geometry.Brep
        Return o.BAW
    End Function
End Class
