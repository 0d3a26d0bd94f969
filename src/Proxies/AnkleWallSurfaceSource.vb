''' <summary>
''' Returns the Last's BLSNoTopWithAnkle Brep, which is distinct from AnkleSurfaceSource's BAW.
''' </summary>
Friend NotInheritable Class AnkleWallSurfaceSource
    Friend Shared Function GetBrep(o As Last) As Rhino.Geometry.Brep
        Return o.BLSNoTopWithAnkle
    End Function
End Class
